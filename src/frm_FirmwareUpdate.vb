Imports System.IO
Imports System.Security.Permissions
Imports System.Text
Imports System.Threading
Imports System.Xml
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Public Class frm_FirmwareUpdate

#Region " Global variables "

    ''' <summary>
    ''' This counts watchdog ticks in WaitForMFUFSP242Response; the chain aborts once it exceeds
    ''' ciSomethingWrongCounter_MaxTimer500ms.
    ''' </summary>
    Private iSomethingWentWrongCounter_Timer500ms As Integer = 0
    Const ciSomethingWrongCounter_MaxTimer500ms As Integer = 40

    Private iSomethingWentWrongState_TimerFWUpdateState As Integer = 0

    Private iSomethingWentWrongState_SlaveFW_SW_Update As Integer = 0

    ''' <summary>
    ''' The list holds one entry per module with an assigned file. SortUpdateList keeps it sorted
    ''' with the "0-0-0" entry first.
    ''' </summary>
    Private lst_Modules2Update As New List(Of strct_UpdateListMember)
    Private tnNewNode() As TreeNode
    Private btnTmpButton As Button

    Private sSelectedNodeName As String


    'Local variables for firmware update
    Private br As BinaryReader
    ''' <summary>
    ''' The array is reassigned to the one BinaryReader.ReadBytes returns, so its length follows the
    ''' bytes actually read.
    ''' </summary>
    Private byteRBF256B_Slice(255) As Byte
    Private sFSP042Data As String
    Private iNrBytes2Rd As Integer
    Private iStrLength As Integer
    Private iProgBarIncValue As Integer

    Private sMasterFSP_Nr As String
    Private sMasterDtCmd As String
    Private sMasterFileSize As String
    Private sMasterFileSize8Symbols As String    '8 symbols on all cases

    'True when the progress bar is till open
    Private bProgressBarStillOpen As Boolean

    'True if we want to close the progress bar
    Private bProgressBarMasterClosedManually As Boolean = False
    Private bProgressBarSlaveClosedManually As Boolean = False


    'Will be set when teh USI_IRQ signal appears and the Application.DoEvets arrive here and reset befor the FSP242 return answer.
    Private bFSP242_CPUStatus_MFU_CannotTransferAnyDataRightNow As Boolean = False

    Private sMFU_FSP242_CPUStatus_Data As String = String.Empty

    ''' <summary>
    ''' sNodeKey is the file node key "USI-module-0"; iUSINr and iModuleNr repeat its first two
    ''' parts.
    ''' </summary>
    Public Structure strct_UpdateListMember
        Public iUSINr As Integer
        Public iModuleNr As Integer
        Public sFile_PathAndName As String
        Public sNodeKey As String
    End Structure

    ''' <summary>
    ''' The numeric values are used directly: iReleaseCounter stores 4 or 20 as the state after the
    ''' FSP045 read, and error texts show the number.
    ''' </summary>
    Public Enum enum_SlaveFW_UpdateStates
        Idle = 0
        CheckFileConformity
        OpenProgressBar
        DetermineDepthOfFSP045
        WriteFSP045AndSetApplicationImageAddress
        TurnOffHighSpeedMode
        ReadMFUFSP242
        WaitForMFUFSP242Response
        SendEraseSectorsCmd
        FSP040WaitBusyBitSet
        FSP040WaitBusyBitClred
        StartProgrammingProcess
        FSP040WaitFlashIsReadyToReceiveBitSet
        DeactivateAllMFUTimers
        SendRBFFile
        ActivateAllMFUTimers
        SendNOPToCloseAction
        RescanUSIs
        RescanUSIsRunning
        TurnOnHighSpeed
        FindOutModuleImageType
        RebootModule
        MaybeRebootMFUAsWell
        ErrorOccured
        Done
    End Enum

    ''' <summary>
    ''' SlaveFW_Update passes 9 (FindOutModuleImageType) as the next state when it asks for an MFU
    ''' reboot. CheckFileConformity sets 4 (WriteFSP045AndSetApplicationImageAddress).
    ''' </summary>
    Public Enum enum_MasterFW_SW_UpdateStates
        Idle = 0
        CheckFileConformity
        OpenProgressBar
        DetermineDepthOfFSP045
        WriteFSP045AndSetApplicationImageAddress
        CheckFileSizeAndGenerateCommand
        SendCommand
        SendProgrammingFile
        WaitForProgrammingFW_SWDone
        FindOutModuleImageType
        RebootModule
        SomethingWentWrong
        ErrorOccured
        Done
    End Enum

    ''' <summary>
    ''' Every chain ends through Done or Aborted, then ReturnToIdle, then Idle, which stops
    ''' Timer_500ms.
    ''' </summary>
    Public Enum enum_TimerStates
        Idle = 0                                                                'iTimerState
        ReturnToIdle = 1                                                        'iTimerState
        ReadMFUFSP242 = 2                                                       'iTimerState
        WaitForMFUFSP242Response = 3                                            'iTimerState
        ProcessMFUFSP242ResponseStartUpdate = 4                                 'iTimerState
        ProcessMFUFSP242SendEraseSectorsCmd = 5                                 'iTimerState
        WaitUntil_iUSBSendingBufferReadOutIndexIsEqualWriteInIndex = 6          'iTimerState
        SomethingWentWrong = 7                                                  'iTimerState
        Aborted = 8                                                             'iTimerState
        Done = 9                                                                'iTimerState
    End Enum

    'BitMasks for iStatusFlags_FWUpdate
    'Bit0: Status of flash image programming                    (0: no flash progamming in progress; 1: flash programmming in progress)
    'Bit1: FSP045RemoteUpdateCmd response                       (0: not received; 1: received)
    'Bit2: FSP046AlteraRemoteUpdateStatus response              (0: not received(processed); 1: received (not processed yet))
    'Bit3: Project type is application image on Arria          (0: factory image; 1: application image)

    Private iTimerState As Integer = 0
    ''' <summary>
    ''' This is the state that WaitForMFUFSP242Response jumps to once the FSP242 response has
    ''' arrived.
    ''' </summary>
    Private iTimerNEXTState As Integer = 0

    Private bUSIRescanLaunched As Boolean = False

    ''' <summary>
    ''' 0 means no slave update is running; USIRescanDone_GoForward only acts on non-zero values.
    ''' </summary>
    Private iSlaveFW_UpdateState As Integer = 0

    Private sXUDTFile_PathAndName As String = String.Empty
    ''' <summary>
    ''' This holds the folder of the last file picked in the double-click dialog.
    ''' </summary>
    Private sProgrammingFilePath As String = String.Empty
    ''' <summary>
    ''' This holds the first two characters of the last FSP040 response, written by
    ''' EvaluateResponseOfReadFSPxx_Event.
    ''' </summary>
    Private sFW_RemoteUpdateStatus As String = String.Empty
    ''' <summary>
    ''' This is the flash start address from the last FSP045 response, 6 or 8 hex characters; FSP045
    ''' writes append six more characters to it.
    ''' </summary>
    Private sFSP045_FW_FlashStartAddress As String = String.Empty

#End Region


    ''' <summary>
    ''' Both progress bar fields start as Nothing, which MasterFW_SW_Update takes to mean that no
    ''' bar is open.
    ''' </summary>
    Private Sub LoadThisForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        frm_ProgressBarSlave_evts = Nothing
        frm_ProgressBarMaster_evts = Nothing

        'Init. tooltip
        Call ToolTip_Init()

        'Init. and add new Treeview
        Call TreeView_Init()

        'Init. statusline
        tssl.Text = "Opened file (XUDT): None"

        ' These are module-wide events; the handlers are removed again only in the UserClosing
        ' branch of FormClosing.
        AddHandler evt_frmFirmwareUpdate_PerformUpdate, AddressOf PerformUpdate
        AddHandler evt_modEvents_frmSetup_To_frmFirmwareUpdate_USIScanDone, AddressOf USIRescanDone_GoForward
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        btn_Update.Enabled = False

    End Sub

    Private Sub CloseThisForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' A "*" in the title is the unsaved-changes marker set by
                ' SetRemoveAsteriskInFormTitel.
                If Me.Text.IndexOf("*") >= 0 Then
                    Dim dlgResult As DialogResult
                    dlgResult = ShowMsg("Save changes in .xudt file before closing?",
                                        "",
                                        ShowMsgImage.Question,
                                        ButtonSet2:=ShowMsgButtons.YesNoCancel,
                                        DefaultButton:=ShowMsgDefaultButton.Button2,
                                        sButton1Text:="Exit without saving",
                                        sFontName:="Microsoft Sans Serif",
                                        iFontSize:=8)

                    ' No ("Exit without saving") closes without saving. Yes closes only if Save
                    ' succeeds, so a cancelled Save As keeps the form open.
                    Select Case dlgResult
                        Case DialogResult.Cancel
                            e.Cancel = True
                        Case DialogResult.Yes
                            If Not Save() Then
                                e.Cancel = True
                            End If
                    End Select
                End If

                ' The handlers are detached only when the close goes ahead; a cancelled close
                ' keeps them attached.
                If Not e.Cancel Then
                    RemoveHandler evt_frmFirmwareUpdate_PerformUpdate, AddressOf PerformUpdate
                    RemoveHandler evt_modEvents_frmSetup_To_frmFirmwareUpdate_USIScanDone, AddressOf USIRescanDone_GoForward
                    RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
                End If

            Case CloseReason.WindowsShutDown
        End Select

    End Sub

    Private Sub ToolTip_Init()
        ttp_FW_Update.SetToolTip(tv_ConectedModules, "File list to upload")
        ttp_FW_Update.SetToolTip(btn_Update, "Click here to upload the files listed above")
    End Sub

    ''' <summary>
    ''' The title doubles as the dirty flag, and only a "*" at position 0 is removed; for example,
    ''' "*a.xudt" becomes "a.xudt".
    ''' </summary>
    Private Sub SetRemoveAsteriskInFormTitel(ByVal bShowIt As Boolean)
        If bShowIt Then
            If Me.Text.IndexOf("*") < 0 Then
                Me.Text = "*" & Me.Text
            End If
        Else
            If Me.Text.IndexOf("*") = 0 Then
                Me.Text = Me.Text.Remove(0, 1)
            End If
        End If
    End Sub

    Private Sub ClearAllControls()
        'Reset all text within statusline, text and combo boxes of this form (not the labels!)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Text = String.Empty
            End If
        Next

        'Init. and add new Treeview
        Call TreeView_Init()
    End Sub

    ''' <summary>
    ''' The tree is rebuilt from FriendGlobal_strctModuleInfo (12 USIs by 9 module slots), and the
    ''' update list is cleared; a type number of 0 marks an empty slot. Node keys are "i" for a USI,
    ''' "i-j" for a module and "i-j-0" for an assigned file, so the number of "-" gives the level. A
    ''' key longer than 4 characters is always a file node, since "11-8" is the longest module key.
    ''' </summary>
    Private Sub TreeView_Init()
        Dim bUSIExisting As Boolean = False
        Dim iUSICounter As Integer = -1

        Dim tmp_nd As TreeNode

        Dim iIndex As Integer
        Dim jIndex As Integer

        'Define the menu for the right click menu
        Dim mnuRemoveEntry As New ToolStripMenuItem With {.Text = "Remove"}

        'Reset and init. the list
        lst_Modules2Update.Clear()
        Call UpdateFileListLabel_Text_Update()

        cms_TreeViewNodes.Items.Clear()
        cms_TreeViewNodes.Items.AddRange(New ToolStripMenuItem() {mnuRemoveEntry})


        'In case the ACU system is available add all existing USIs and Mods, if not show the text "Device not available"
        tv_ConectedModules.Nodes.Clear()

        For iIndex = 0 To 11
            bUSIExisting = False
            For jIndex = 0 To 8
                If FriendGlobal_strctModuleInfo(iIndex, jIndex).Connected.iPCAModuleTypeNumber <> 0 Then

                    'Create node for USI if not existing (once).
                    If Not bUSIExisting Then
                        bUSIExisting = True
                        ' iUSICounter counts only USIs that received a node, so Nodes(iUSICounter)
                        ' is the node just added even when lower USIs are empty.
                        iUSICounter += 1
                        Me.tv_ConectedModules.Nodes.Add(iIndex.ToString, "USI_" & iIndex.ToString("0"))
                    End If

                    'Create node(s) for module(s) (as many as exist).
                    If iIndex = 0 And jIndex = 0 Then
                        ' USI 0 slot 0 yields two nodes: "0-0" for the Nios software (.s19) and
                        ' "0-1" for the module; PerformUpdate sends both through
                        ' MasterFW_SW_Update.
                        Dim sModuleDescription As String

                        'Add "c0n1003d0" showing the Nios2 system has to be updated
                        Me.tv_ConectedModules.Nodes(iUSICounter).Nodes.Add("0-0", "Nios software")

                        'Add "CM"
                        sModuleDescription = "Mod." & jIndex.ToString & " " & FriendGlobal_strctModuleInfo(iIndex, jIndex).Connected.sPCADescriptionLong
                        Me.tv_ConectedModules.Nodes(iUSICounter).Nodes.Add("0-1", sModuleDescription)

                    Else
                        Dim sModuleDescription As String

                        sModuleDescription = "Mod." & jIndex.ToString & " " & FriendGlobal_strctModuleInfo(iIndex, jIndex).Connected.sPCADescriptionLong
                        Me.tv_ConectedModules.Nodes(iUSICounter).Nodes.Add(iIndex.ToString & "-" & jIndex.ToString, sModuleDescription)
                    End If

                End If
            Next
        Next

        'Remove all existing checkboxes
        For Each tmp_nd In tv_ConectedModules.Nodes
            If tmp_nd.Text.StartsWith("USI") Then tmp_nd.Checked = False
        Next

        ' The placeholder node has no key and no parent, so the double-click and drop handlers
        ' ignore it. The tree is therefore never empty after this call, and the merge question in
        ' LoadXUDTFile_Function always appears after ClearAllControls.
        If tv_ConectedModules.Nodes.Count = 0 Then
            tv_ConectedModules.Nodes.Add("There are no modules available.")
        Else
            tv_ConectedModules.ExpandAll()
        End If

    End Sub

    Private Sub tv_ConectedModules_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv_ConectedModules.NodeMouseClick
        ' A right-click selects the node so the context menu's Remove acts on it; USI nodes are
        ' excluded.
        If Not e.Node.Text.StartsWith("USI") And e.Button = Windows.Forms.MouseButtons.Right Then
            Me.tv_ConectedModules.SelectedNode = e.Node
        End If
    End Sub

    Private Sub cms_TreeViewNodes_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cms_TreeViewNodes.MouseClick
        ' SelectedNode is the node right-clicked last; the menu is attached only to file nodes.
        Call RemoveTreeNode(tv_ConectedModules.SelectedNode)

    End Sub

    Private Sub tv_ConectedModules_NodeMouseDoubleClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv_ConectedModules.NodeMouseDoubleClick
        Dim ofdOpenFile As New OpenFileDialog
        Dim sSelectedFilePathAndName As String = String.Empty
        Dim sSelectedFileNameAndExtension As String = String.Empty
        Dim MyRecentTreeNode As TreeNode = tv_ConectedModules.SelectedNode

        'Firstly if this node MyRecentTreeNode's node has no parent exit this sub
        If MyRecentTreeNode Is Nothing Then
            'Don't do anything
        ElseIf MyRecentTreeNode.Parent Is Nothing Then
            'Don't do anything
        Else

            ' A key longer than 4 characters belongs to a file node; its parent module node is the
            ' one that receives the file.
            If tv_ConectedModules.SelectedNode.Name.Length > 4 Then
                MyRecentTreeNode = MyRecentTreeNode.Parent
            End If

            ' Only the "0-0" Nios node gets the .s19 filter; every other module expects .rbf.
            If MyRecentTreeNode.Name = "0-0" And MyRecentTreeNode.Text = "Nios software" Then
                'Filter for MFU / Nios file upgrade
                ofdOpenFile.Filter = "CFI flash File (*.s19)|*.s19" &
                                  "|All files (*.*)|*.*"
            Else
                'Filter for USI / M software file upgrade
                ofdOpenFile.Filter = "RawBinaryFile (*.rbf)|*.rbf" & "|All files (*.*)|*.*"
            End If


            ' The last-used folder is kept for the lifetime of this form and starts at My
            ' Documents.
            If sProgrammingFilePath = String.Empty Then
                sProgrammingFilePath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End If

            ofdOpenFile.InitialDirectory = sProgrammingFilePath

            If ofdOpenFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                sProgrammingFilePath = IO.Path.GetDirectoryName(ofdOpenFile.FileName)
                sSelectedFilePathAndName = ofdOpenFile.FileName

                ' Only the last three characters of the name are compared.
                If ((mod_Functions_StringRight(sSelectedFilePathAndName, 3).ToUpper <> "RBF") And (mod_Functions_StringRight(sSelectedFilePathAndName, 3).ToUpper <> "S19")) Or
                   (MyRecentTreeNode.Name <> "0-0" And mod_Functions_StringRight(sSelectedFilePathAndName, 3).ToUpper = "S19") Then
                    ShowMsg("Please select a .rbf or a .s19 (for the NIOS only) file",
                            ShowMsgImage.Err,
                            "Wrong file type selected",
                            "Microsoft Sans Serif",
                            8)
                    Return
                End If

                'If we want to change the file node in already used
                '-------------------------------------------------------------------------------------
                If MyRecentTreeNode.Nodes.Count > 0 Then
                    ' Replacing removes the old assignment first, so AddTreeNode receives a module
                    ' node without children.
                    If ShowMessage.ShowMessage.ShowMsg(sMsg:="A firmware file is already selected for this module. Should this be replaced?",
                                                       ButtonSet:=ShowMsgButtons.YesNo,
                                                       sTitle:="Already selected file",
                                                       iImage:=ShowMsgImage.Question) = DialogResult.Yes Then
                        Call RemoveTreeNode(MyRecentTreeNode)
                    Else
                        Exit Sub
                    End If
                End If
                '-------------------------------------------------------------------------------------

                'Add new node
                Call AddTreeNode(MyRecentTreeNode, sSelectedFilePathAndName)

                'Finally expand the node added
                MyRecentTreeNode.Expand()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This accepts a module node or its file node. The list entry is matched by USI, module and
    ''' the file key "i-j-0". The title is marked as changed even when no entry matched.
    ''' </summary>
    Private Sub RemoveTreeNode(ByVal tn As TreeNode)
        Dim iPCAindex As Integer
        Dim iUSINr As Integer
        Dim iModuleNr As Integer
        Dim sNodeKey As String

        'In case on of the lower children nodes was selected
        If tn.Name.Length > 4 Then tn = tn.Parent

        'Extract and store the node key
        iPCAindex = tn.Name.IndexOf("-")
        ' Only the single character after "-" is parsed as the module number, which fits slots 0
        ' to 8; for example, "11-3" gives USI 11, module 3.
        iUSINr = Convert.ToInt32(tn.Name.Substring(0, iPCAindex))
        iModuleNr = Convert.ToInt32(tn.Name.Substring(iPCAindex + 1, 1))
        sNodeKey = tn.Name

        'Remove all existing child node(s)
        For Each tnChild As TreeNode In tn.Nodes
            tnChild.Remove()
        Next

        'Remove the module established in this node from the list of firmware to be updated
        For Each lst_member As strct_UpdateListMember In lst_Modules2Update
            If lst_member.iUSINr = iUSINr And lst_member.iModuleNr = iModuleNr And lst_member.sNodeKey = sNodeKey & "-0" Then
                lst_Modules2Update.Remove(lst_member)
                Exit For
            End If
        Next

        'To be on the sale side (because of changes)
        Call UpdateFileListLabel_Text_Update()

        Call SetRemoveAsteriskInFormTitel(True)
    End Sub

    ''' <summary>
    ''' tn must be a module node ("i-j") without children, because the context menu is attached to
    ''' FirstNode, which is the new file node only in that case. The child shows the file name only;
    ''' the full path lives in lst_Modules2Update.
    ''' </summary>
    Private Sub AddTreeNode(ByVal tn As TreeNode, ByVal sSelectedFilePathAndName As String)
        Dim iPCAindex As Integer
        Dim iUSINr As Integer
        Dim iModuleNr As Integer
        Dim sNodeKey As String

        'Extract and store the node key
        iPCAindex = tn.Name.IndexOf("-")
        iUSINr = Convert.ToInt32(tn.Name.Substring(0, iPCAindex))
        iModuleNr = Convert.ToInt32(tn.Name.Substring(iPCAindex + 1, 1))
        sNodeKey = tn.Name
        sNodeKey &= "-0"

        'Add the file name as child to the node
        tn.Nodes.Add(sNodeKey, IO.Path.GetFileName(sSelectedFilePathAndName))

        'Add the module established in this node to a list of firmware to be updated
        Dim FW2Update As strct_UpdateListMember
        FW2Update.iUSINr = iUSINr
        FW2Update.iModuleNr = iModuleNr
        FW2Update.sFile_PathAndName = sSelectedFilePathAndName
        FW2Update.sNodeKey = sNodeKey
        lst_Modules2Update.Add(FW2Update)

        'Sort the list (just to be on the safe side)
        Call SortUpdateList()

        'Integrate the strip menu
        tn.FirstNode.ContextMenuStrip = cms_TreeViewNodes

        'To be on the sale side (because of changes)
        Call UpdateFileListLabel_Text_Update()

        Call SetRemoveAsteriskInFormTitel(True)
    End Sub

    ''' <summary>
    ''' The list is ordered by USI, then module, and then the "0-0-0" Nios entry is moved to the
    ''' front. For example, 3-2-0, 0-1-0, 0-0-0 become 0-0-0, 0-1-0, 3-2-0. The removal inside For
    ''' Each is followed directly by Exit For, so the enumeration does not continue.
    ''' </summary>
    Private Sub SortUpdateList()
        lst_Modules2Update = lst_Modules2Update.OrderBy(Function(s) s.iUSINr).ThenBy(Function(s) s.iModuleNr).ToList

        'Find the firmware node and place it in the first position of the list
        'This way it would be updated before the slave firmware is being upgraded
        '----------------------------------------------------------------------------------------
        For Each lstMember In lst_Modules2Update
            If lstMember.sNodeKey = "0-0-0" Then
                Dim FWUpgradeStruct As strct_UpdateListMember = lstMember
                lst_Modules2Update.Remove(lstMember)
                lst_Modules2Update.Insert(0, FWUpgradeStruct)
                Exit For
            End If
        Next
        '----------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' tnDrag is a file node ("i-j-0") and tnDrop a module node. The path is read from the list
    ''' before RemoveTreeNode drops the entry. If the replacement is refused, nothing moves.
    ''' </summary>
    Private Sub MoveTreeNode(ByVal tnDrag As TreeNode, ByVal tnDrop As TreeNode)
        Dim iPCAindex As Integer
        Dim sSelectedFilePathAndName As String = String.Empty

        'Firstly check if there is no other file with the same node
        '-------------------------------------------------------------------------------------
        If tnDrop.Nodes.Count > 0 Then
            If ShowMessage.ShowMessage.ShowMsg(sMsg:="A firmware file is already selected for this module. Should this be replaced?",
                                               ButtonSet:=ShowMsgButtons.YesNo,
                                               sTitle:="Already selected file",
                                               iImage:=ShowMsgImage.Question) = DialogResult.Yes Then
                Call RemoveTreeNode(tnDrop)
            Else
                Exit Sub
            End If
        End If
        '-------------------------------------------------------------------------------------


        'Extract and store the node key
        iPCAindex = tnDrag.Name.IndexOf("-")
        Dim iUSINr As Integer = Convert.ToInt32(tnDrag.Name.Substring(0, iPCAindex))
        Dim iModuleNr As Integer = Convert.ToInt32(tnDrag.Name.Substring(iPCAindex + 1, 1))
        Dim sNodeKey As String = tnDrag.Name

        'Determine the file path and name
        For Each lst_member As strct_UpdateListMember In lst_Modules2Update
            ' sNodeKey is already the file key here, so no "-0" is appended as in RemoveTreeNode.
            If lst_member.iUSINr = iUSINr And lst_member.iModuleNr = iModuleNr And lst_member.sNodeKey = sNodeKey Then
                sSelectedFilePathAndName = lst_member.sFile_PathAndName
                Exit For
            End If
        Next

        'Now we could delete the module established in this node to a list of firmware to be updated
        Call RemoveTreeNode(tnDrag)

        'Add with the new node
        Call AddTreeNode(tnDrop, sSelectedFilePathAndName)
    End Sub

    ''' <summary>
    ''' Each entry becomes one line, "USI.module[key] =&gt; path", for example "3.2[3-2-0] =&gt;
    ''' ..."; Update is enabled only while the list is not empty.
    ''' </summary>
    Private Sub UpdateFileListLabel_Text_Update()
        lbl_UpdateFileList.Text = String.Empty

        If lst_Modules2Update.Count > 0 Then
            For Each lst_member As strct_UpdateListMember In lst_Modules2Update
                lbl_UpdateFileList.Text &= lst_member.iUSINr & "." & lst_member.iModuleNr & "[" & lst_member.sNodeKey & "] => " & lst_member.sFile_PathAndName & vbNewLine
            Next

            'Enable the update button
            btn_Update.Enabled = True

        Else
            'Disable the update button
            btn_Update.Enabled = False
        End If

    End Sub

    Private Sub btn_ExpandAll_Click(sender As Object, e As System.EventArgs) Handles btn_ExpandAll.Click
        tv_ConectedModules.ExpandAll()
    End Sub

    Private Sub btn_CollapseAll_Click(sender As Object, e As System.EventArgs) Handles btn_CollapseAll.Click
        tv_ConectedModules.CollapseAll()
    End Sub

    Private Sub tv_ConectedModules_ItemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles tv_ConectedModules.ItemDrag
        If e.Button = MouseButtons.Left Then
            DoDragDrop(e.Item, DragDropEffects.Move)
        End If
    End Sub

    Private Sub tv_ConectedModules_DragEnter(sender As Object, e As DragEventArgs) Handles tv_ConectedModules.DragEnter

        ' Files from Explorer arrive as Copy, and only a single .rbf or .s19 file that is not a
        ' directory is accepted. With more than one file, e.Effect keeps its default.
        If (e.AllowedEffect And DragDropEffects.Copy) = DragDropEffects.Copy AndAlso e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
            Dim DroppedFilesNameAndPath() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, True), String())
            Dim IsADirectory As Boolean

            If DroppedFilesNameAndPath.Length <> 1 Then
                'More than one file was dropped, they should be dropped one after another
                'Don't show the copy effect by modifying e.Effect
            Else
                'Verify that the file dropped is not a directory
                IsADirectory = (File.GetAttributes(DroppedFilesNameAndPath(0)) And FileAttributes.Directory) = FileAttributes.Directory
                If IsADirectory Then
                    'Don't show the copy effect
                    e.Effect = DragDropEffects.None
                Else
                    Dim sDroppedFileExtension As String
                    sDroppedFileExtension = IO.Path.GetExtension(DroppedFilesNameAndPath(0))

                    'Verify that the file dropped is with the extension "rbf" or "S19"
                    If (sDroppedFileExtension.ToLower = ".rbf") Or (sDroppedFileExtension.ToLower = ".s19") Then
                        e.Effect = DragDropEffects.Copy
                    Else
                        e.Effect = DragDropEffects.None
                    End If
                End If
            End If
        ElseIf Convert.ToBoolean(e.AllowedEffect And DragDropEffects.Move) Then
            Dim tn As TreeNode

            'Instance the dragged object
            tn = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

            'Copy entry is not allowed...
            e.Effect = e.AllowedEffect
        End If
    End Sub

    Private Sub tv_ConectedModules_DragOver(sender As Object, e As DragEventArgs) Handles tv_ConectedModules.DragOver
        'Get cursor position
        Dim pt As Point = tv_ConectedModules.PointToClient(New Point(e.X, e.Y))

        'Select the node at the mouse's location
        Dim tnDrop As TreeNode = tv_ConectedModules.GetNodeAt(pt)

        'Instance the dragged object
        Dim tnDrag As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

        ' For internal drags, the target must be a module node (one "-") and the dragged node a
        ' file node (two "-"). A .s19 file may only go onto "0-0", and a .rbf onto any other
        ' module. A file node as target is refused here, although DragDrop would redirect it to
        ' its parent.
        If tnDrag IsNot Nothing And tnDrop IsNot Nothing Then
            'Drag and drop the MFU or the slave file
            'Only nodes with the file assignement should be drag&drop to a node where a file is assigned
            If Not tnDrop.Name.Contains("-") Then
                'The dropped item is no module or MFU
                Call UnMarkLastTreeNode()
                e.Effect = DragDropEffects.None
            ElseIf (CountNumberOfCharacters(tnDrag.Name, "-") < 2) Then
                'The dragged item is no module or MFU or simply has no file assigned
                Call UnMarkLastTreeNode()
                e.Effect = DragDropEffects.None
            ElseIf (Path.GetExtension(tnDrag.Text).ToLower = ".s19" And tnDrop.Name <> "0-0") Or
                    (Path.GetExtension(tnDrag.Text).ToLower = ".rbf" And tnDrop.Name = "0-0") Then
                'If an .s19 file is drag&drop a MFU node must exist and vive versa as well
                Call UnMarkLastTreeNode()
                e.Effect = DragDropEffects.None
            ElseIf CountNumberOfCharacters(tnDrop.Name, "-") > 1 Then
                'Item cannot be drag&dropped on to a node with existing data (firmware file)
                Call UnMarkLastTreeNode()
                e.Effect = DragDropEffects.None
            Else
                'Item can be drag&dropped on to this (with no data) node
                Call MarkTreeNode(tnDrop)
                e.Effect = DragDropEffects.Move
            End If
        ElseIf tnDrag Is Nothing And tnDrop IsNot Nothing Then
            'Drag and drop the MFU or the slave file
            'Only nodes with the file assignement should be drag&drop to a node where a file is assigned
            Dim DroppedFilesNameAndPath() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, True), String())

            ' The same rules apply to a file dragged in from outside, judged by the extension of
            ' the dropped path; the effect is set to Copy.
            If DroppedFilesNameAndPath IsNot Nothing AndAlso DroppedFilesNameAndPath.Length = 1 Then
                Dim sDroppedFileExtension As String

                sDroppedFileExtension = IO.Path.GetExtension(DroppedFilesNameAndPath(0))

                If Not tnDrop.Name.Contains("-") Then
                    'The dropped item is no module or MFU
                    Call UnMarkLastTreeNode()
                    e.Effect = DragDropEffects.None
                ElseIf (tnDrop.Name <> "0-0" And sDroppedFileExtension.ToLower = ".s19") Or
                       (tnDrop.Name = "0-0" And sDroppedFileExtension.ToLower = ".rbf") Then
                    'If an .s19 file is drag&drop a MFU node must exist and vive versa as well
                    Call UnMarkLastTreeNode()
                    e.Effect = DragDropEffects.None
                ElseIf CountNumberOfCharacters(tnDrop.Name, "-") > 1 Then
                    'Item cannot be drag&dropped on to a node with existing data (firmware file)
                    Call UnMarkLastTreeNode()
                    e.Effect = DragDropEffects.None
                Else
                    'Item can be drag&dropped on to this (with no data) node
                    Call MarkTreeNode(tnDrop)
                    e.Effect = DragDropEffects.Copy
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only one node is highlighted at a time; tn_PreviousNode is shared with the hover highlight.
    ''' </summary>
    Private Sub MarkTreeNode(ByVal tnDrop As TreeNode)
        'Firstly remove the highlightning from the previous node (code is in fileded tn_PreviousNode, type TreeNode)
        '---------------------------------------------------------------------------------------------------
        If tn_PreviousNode IsNot Nothing Then
            tn_PreviousNode.ForeColor = Nothing
            tn_PreviousNode.BackColor = Nothing
        End If
        '---------------------------------------------------------------------------------------------------

        'Highlight the  drop node
        tnDrop.ForeColor = Color.FromKnownColor(KnownColor.HighlightText)
        tnDrop.BackColor = Color.FromKnownColor(KnownColor.Highlight)

        'Provide the new highlighted node for the next loop
        tn_PreviousNode = tnDrop
    End Sub

    Private Sub UnMarkLastTreeNode()
        If tn_PreviousNode IsNot Nothing Then
            tn_PreviousNode.ForeColor = Nothing
            tn_PreviousNode.BackColor = Nothing
            tn_PreviousNode = Nothing
        End If
    End Sub

    Private tn_PreviousNode As TreeNode = Nothing
    Private Sub tv_ConectedModules_NodeMouseHover(sender As Object, e As System.Windows.Forms.TreeNodeMouseHoverEventArgs) Handles tv_ConectedModules.NodeMouseHover
        If tv_ConectedModules.SelectedNode IsNot Nothing Then
            tv_ConectedModules.SelectedNode = Nothing
        End If

        Call UnMarkLastTreeNode()

        'Highlight the hovered node and remember it in tn_PreviousNode
        If e.Node.Name.Contains("-") Then
            e.Node.ForeColor = Color.FromKnownColor(KnownColor.HighlightText)
            e.Node.BackColor = Color.FromKnownColor(KnownColor.Highlight)
            tn_PreviousNode = e.Node
        End If
    End Sub

    Private Sub tv_ConectedModules_MouseLeave(sender As Object, e As System.EventArgs) Handles tv_ConectedModules.MouseLeave
        Call UnMarkLastTreeNode()
    End Sub

    Private Sub tv_ConectedModules_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tv_ConectedModules.MouseUp
        If tv_ConectedModules.SelectedNode IsNot Nothing Then
            tv_ConectedModules.SelectedNode.ForeColor = Nothing
            tv_ConectedModules.SelectedNode.BackColor = Nothing
        End If
    End Sub

    Private Sub tv_ConectedModules_DragDrop(sender As Object, e As DragEventArgs) Handles tv_ConectedModules.DragDrop
        'Get cursor position
        Dim pt As Point = tv_ConectedModules.PointToClient(New Point(e.X, e.Y))

        'Select the node at the mouse's location
        Dim tnDrop As TreeNode = tv_ConectedModules.GetNodeAt(pt)

        If tnDrop IsNot Nothing Then
            ' Nodes without "-" are USI nodes or the placeholder.
            If Not tnDrop.Name.Contains("-") Then
                'The dropped item cannot be placed on nodes without this node key member.
                e.Effect = DragDropEffects.None
            Else
                'Only nodes with a module file assignement should be drag&drop to a node where no file is assigned
                If Not (tnDrop.Text.StartsWith("Mod.") Or tnDrop.Text.StartsWith("Nios")) Then
                    'In case on of the lower children nodes was selected
                    tnDrop = tnDrop.Parent
                End If
                'Instance the dragged object
                Dim tnDrag As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

                ' tnDrag is Nothing for files dragged in from outside. For node drags, the
                ' extension rule is checked again because tnDrop may have been redirected to the
                ' parent.
                If tnDrag IsNot Nothing Then
                    'Drag and drop the MFU or the slave file
                    'Only nodes with the file assignement should be drag&drop to a node where a file is assigned
                    If (tnDrop.Name = "0-0" And Path.GetExtension(tnDrag.Text).ToLower <> ".s19") Or
                       (tnDrop.Name <> "0-0" And Path.GetExtension(tnDrag.Text).ToLower <> ".rbf") Then
                        Exit Sub
                    End If

                    'To support both DragDrop and MouseOver method, verify the file being dragged isn't the same
                    If Not tnDrag.Equals(tnDrop) AndAlso Not Me.ContainsNode(tnDrag, tnDrop) Then
                        'Single side move entry is allowed
                        If (e.Effect = DragDropEffects.Move) Then
                            ' Only Move drops are carried out; ContainsNode stops a node being
                            ' dropped into its own branch.
                            Call MoveTreeNode(tnDrag, tnDrop)
                        End If
                    End If
                Else
                    ' Only the first path is used; DragEnter accepts only single-file drops.
                    Dim DroppedFilesNameAndPath() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, True), String())
                    If (tnDrop.Name = "0-0" And Path.GetExtension(DroppedFilesNameAndPath(0)).ToLower <> ".s19") Or
                        (tnDrop.Name <> "0-0" And Path.GetExtension(DroppedFilesNameAndPath(0)).ToLower <> ".rbf") Then
                        Exit Sub
                    End If

                    'In case there is already a file assigned tp this node
                    If tnDrop.Nodes.Count > 0 Then
                        If ShowMessage.ShowMessage.ShowMsg(sMsg:="A firmware file is already selected for this module. Should this be replaced?",
                                                           ButtonSet:=ShowMsgButtons.YesNo,
                                                           sTitle:="Already selected file",
                                                           iImage:=ShowMsgImage.Question) = DialogResult.Yes Then
                            Call RemoveTreeNode(tnDrop)
                        Else
                            Exit Sub
                        End If
                    End If

                    Call AddTreeNode(tnDrop, DroppedFilesNameAndPath(0))
                End If
            End If
        End If


        If tnDrop IsNot Nothing Then
            tnDrop.Expand()
        End If
    End Sub

    ''' <summary>
    ''' This counts exact one-character matches, so a longer sCharToCount never matches and gives 0.
    ''' It is used to tell node levels apart by the number of "-".
    ''' </summary>
    Function CountNumberOfCharacters(ByVal sText As String, ByVal sCharToCount As String) As Long
        Dim Counter As Long = 0

        For Each ch As Char In sText
            If CStr(ch) = sCharToCount Then
                Counter += 1
            End If
        Next

        Return Counter
    End Function

    ''' <summary>
    ''' This returns True when node1 is a direct child of node2, or when node1 is any ancestor of
    ''' node2, walking up node2's parents recursively.
    ''' </summary>
    Private Function ContainsNode(ByVal node1 As TreeNode, ByVal node2 As TreeNode) As Boolean
        'To support both DragDrop and MouseOver method, check the parent(s)

        'Check whether the first node is a child of the second node.
        If node1.Parent Is node2 Then Return True

        'If the parent node is not null or equals to the first node 
        'then iterate again to the new parent node.
        If node2.Parent Is Nothing Then Return False
        If node2.Parent.Equals(node1) Then Return True

        'Call the function over and over again.
        Return ContainsNode(node1, node2.Parent)
    End Function

    ''' <summary>
    ''' No, or any answer other than Yes or Cancel, discards the changes; a failed or cancelled save
    ''' keeps the current list.
    ''' </summary>
    Private Sub mnuFile_NewXUDTFile_Click(sender As Object, e As System.EventArgs) Handles mnuFile_NewXUDTFile.Click
        Dim bDoWeHaveToContinue As Boolean = True

        'Check if there are recent changes saved
        If Me.Text.Contains("*") Then
            Dim dlgResult As DialogResult
            dlgResult = ShowMsg("Save changes before?",
                                "",
                                ShowMsgImage.Question,
                                ButtonSet2:=ShowMsgButtons.YesNoCancel,
                                DefaultButton:=ShowMsgDefaultButton.Button2,
                                sButton1Text:="Save changes",
                                sFontName:="Microsoft Sans Serif",
                                iFontSize:=8)

            Select Case dlgResult
                Case DialogResult.Yes
                    'Save data and continue with opening sequence
                    bDoWeHaveToContinue = Save()
                Case DialogResult.Cancel
                    'Exit opening sequence
                    Exit Sub
                Case Else
                    'Continue with opening sequence
                    bDoWeHaveToContinue = True
            End Select
        End If

        If bDoWeHaveToContinue Then
            Cursor.Current = Cursors.WaitCursor

            ' ClearAllControls rebuilds the tree from the connected modules and empties the update
            ' list.
            Call ClearAllControls()

            'Init. statusline
            tssl.Text = "Opened file (XUDT): None"

            'We watn to create and save a new .xudt file
            ProjectWideVariables.sXUDTFile_PathAndName = String.Empty

            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuFile_OpenXUDTFile_Click(sender As Object, e As EventArgs) Handles mnuFile_OpenXUDTFile.Click
        Dim ofdFileDialog As New OpenFileDialog
        Dim bDoWeHaveToContinue As Boolean = True

        If Me.Text.Contains("*") Then
            Dim dlgResult As DialogResult
            dlgResult = ShowMsg("Save changes before?",
                                "",
                                ShowMsgImage.Question,
                                ButtonSet2:=ShowMsgButtons.YesNoCancel,
                                DefaultButton:=ShowMsgDefaultButton.Button2,
                                sButton1Text:="Save changes",
                                sFontName:="Microsoft Sans Serif",
                                iFontSize:=8)

            Select Case dlgResult
                Case DialogResult.Yes
                    'Save data and continue with opening sequence
                    bDoWeHaveToContinue = Save()

                Case DialogResult.Cancel
                    'Exit opening sequence
                    Exit Sub
            End Select
        End If

        If bDoWeHaveToContinue Then
            ofdFileDialog.InitialDirectory = SetGetPathMaybeGenerateFolder()

            ofdFileDialog.Filter = "XML firmware update files (*.xudt)|*.xudt" & _
                                   "|(*.XUDT)|*.XUDT" & _
                                   "|All files (*.*)|*.*"
            ofdFileDialog.FileName = ".XUDT"


            If ofdFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Only names ending in "XUDT" (any case) are loaded; anything else is ignored
                ' without a message.
                If mod_Functions_StringRight(ofdFileDialog.FileName, 4).ToUpper = "XUDT" Then
                    Call ClearAllControls()

                    ProjectWideVariables.sXUDTFile_PathAndName = ofdFileDialog.FileName
                    ' A successful load replaces the title, which also drops the "*" marker. The
                    ' path is kept even when the load fails.
                    If LoadXUDTFile_Function(ProjectWideVariables.sXUDTFile_PathAndName) Then
                        Me.Text = IO.Path.GetFileName(ofdFileDialog.FileName)
                    End If

                    ProjectWideVariables.sXUDTFile_PathAndName = ofdFileDialog.FileName
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This uses the folder of the current .xudt file; without one it uses My
    ''' Documents\PowerConfigAdvanced\FirmwareUpdate, creating it if needed.
    ''' </summary>
    Private Function SetGetPathMaybeGenerateFolder() As String
        Dim sReturn As String = String.Empty

        If ProjectWideVariables.sXUDTFile_PathAndName = String.Empty Then
            sReturn = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            sReturn = IO.Path.Combine(sReturn, "PowerConfigAdvanced\FirmwareUpdate")
            If Not Directory.Exists(sReturn) Then Directory.CreateDirectory(sReturn)

            Return sReturn
        Else
            Return IO.Path.GetDirectoryName(ProjectWideVariables.sXUDTFile_PathAndName)
        End If
    End Function

    Private Sub mnuFile_SaveXUDTFile_Click(sender As Object, e As System.EventArgs) Handles mnuFile_SaveXUDTFile.Click
        Call Save()
    End Sub

    ''' <summary>
    ''' Without a path this becomes Save As, which sets the path and calls Save again, so the
    ''' recursion is one level deep. A failed write clears the path so the next Save asks for a
    ''' name.
    ''' </summary>
    Private Function Save() As Boolean
        Dim bReturn As Boolean = False

        If ProjectWideVariables.sXUDTFile_PathAndName <> String.Empty Then
            'Save with existing name
            If SaveXUDTFile_Function(ProjectWideVariables.sXUDTFile_PathAndName) Then
                Call SetRemoveAsteriskInFormTitel(False)
                Me.Text = IO.Path.GetFileName(ProjectWideVariables.sXUDTFile_PathAndName)
                ShowMsg("""" & IO.Path.GetFileName(ProjectWideVariables.sXUDTFile_PathAndName) & """ successfully saved", ShowMsgImage.Information)
                bReturn = True
            Else
                ProjectWideVariables.sXUDTFile_PathAndName = String.Empty
            End If
        Else
            'Save as
            bReturn = SaveAs()
        End If

        Return bReturn

    End Function

    Private Sub mnuFile_SaveAsXUDTFile_Click(sender As Object, e As System.EventArgs) Handles mnuFile_SaveAsXUDTFile.Click
        Call SaveAs()
    End Sub

    Private Function SaveAs() As Boolean
        Dim sfdFileDialog As New SaveFileDialog
        Dim bReturn As Boolean = False

        'SaveFileDialog
        sfdFileDialog.InitialDirectory = SetGetPathMaybeGenerateFolder()
        ' The suggested name includes the current time to the second.
        sfdFileDialog.FileName = "FirmwareUpdateFile_" & mod_Functions_SuggestionForFileName() & "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xudt"
        sfdFileDialog.Filter = "XML firmware update files (*.XUDT)|*.xudt"

        If sfdFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ProjectWideVariables.sXUDTFile_PathAndName = sfdFileDialog.FileName
            bReturn = Save()
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' Every UpdateInfo_Entry is parsed into the list and the tree. Yes merges into the live tree,
    ''' because newTreeview then is the live control. No builds a separate tree that replaces the
    ''' live one at the end. Cancel returns False without reading.
    ''' </summary>
    Friend Function LoadXUDTFile_Function(ByVal sXUDTFile_PathAndName As String) As Boolean
        Dim sNodeName As String = String.Empty
        Dim tmp_lst_member As strct_UpdateListMember = Nothing

        Dim newTreeview As New TreeView
        Dim new_lst_Modules2Update As New List(Of strct_UpdateListMember)

        Dim bLoadSuccessful As Boolean = True
        Dim resReason As DialogResult
        Dim bReplaceTreeView As Boolean = False
        Dim xmlDataFileReader As XmlReader
        Dim dlgResultAdvice As DialogResult

        If tv_ConectedModules.Nodes.Count <> 0 Then
            dlgResultAdvice = ShowMsg("A device configuration is loaded." & vbCrLf &
                                      "Consequently, there is also a hierarchy for the update." & vbCrLf &
                                      "Should PCA try to integrate the contents of the file to be loaded into the hierarchy?",
                                      "Click YES if you want this to happen." & vbCrLf & "Click NO, the current hierarchy will be deleted and replaced by that of the file to be loaded." & vbCrLf & "Click CANCEL to abort.",
                                       ShowMsgImage.Question,
                                       ButtonSet2:=ShowMsgButtons.YesNoCancel,
                                       DefaultButton:=ShowMsgDefaultButton.Button3,
                                       sButton1Text:="What should happen to the file to be loaded?",
                                       sFontName:="Microsoft Sans Serif",
                                       iFontSize:=8)

            If dlgResultAdvice = DialogResult.Cancel Then
                Return False
            ElseIf dlgResultAdvice = DialogResult.No Then
                bReplaceTreeView = True
            Else
                newTreeview = tv_ConectedModules
            End If
        End If

        If File.Exists(sXUDTFile_PathAndName) Then
            xmlDataFileReader = XmlReader.Create(sXUDTFile_PathAndName)
            Try
                With xmlDataFileReader
                    ' ReadElementString leaves the reader on the node after the end tag, and the
                    ' next Read moves one node further. In files written by SaveXUDTFile_Function,
                    ' that node is indentation whitespace, so no element is skipped.
                    Do While (Not .EOF)
                        'Read through each line
                        .Read()
                        sNodeName = .Name


                        If (.NodeType = XmlNodeType.Element) Then
                            'Filter element names
                            If (sNodeName.Length > 0) Then
                                'Pass through each element existing within this element
                                With xmlDataFileReader
                                    ' tmp_lst_member is not reset between entries, so an entry
                                    ' missing an element inherits that value from the previous
                                    ' entry.
                                    If sNodeName = "USINr." Then
                                        tmp_lst_member.iUSINr = Convert.ToInt32(.ReadElementString())
                                    ElseIf sNodeName = "ModuleNr." Then
                                        tmp_lst_member.iModuleNr = Convert.ToInt32(.ReadElementString())
                                    ElseIf sNodeName = "File" Then
                                        tmp_lst_member.sFile_PathAndName = .ReadElementString()
                                    ElseIf sNodeName = "NodeKey" Then
                                        tmp_lst_member.sNodeKey = .ReadElementString
                                    End If
                                End With
                            End If
                        ElseIf (.NodeType = XmlNodeType.Comment) Then
                            Continue Do
                        ElseIf .NodeType = XmlNodeType.EndElement Then
                            If sNodeName.Contains("UpdateInfo_Entry") Then
                                ' An entry is complete only at its end tag; FileDate, FileTime and
                                ' PCA_Version are ignored. List.Contains compares the structures
                                ' field by field, so exact duplicates are skipped.
                                Dim UpdateList_Member As New strct_UpdateListMember With {.iUSINr = tmp_lst_member.iUSINr,
                                                                                          .iModuleNr = tmp_lst_member.iModuleNr,
                                                                                          .sFile_PathAndName = tmp_lst_member.sFile_PathAndName,
                                                                                          .sNodeKey = tmp_lst_member.sNodeKey}

                                'Create USI node if not existing
                                '------------------------------------------------------------------------------------------------------------------------------------
                                Dim iPCAindex_1 As Integer = UpdateList_Member.sNodeKey.IndexOf("-")
                                ' For example, for key "3-2-0" iPCAindex_1 is 1 and iPCAindex_2 is
                                ' 3, so the USI key is "3" and the module key is "3-2". Keys must
                                ' contain two "-".
                                Dim iPCAindex_2 As Integer = UpdateList_Member.sNodeKey.IndexOf("-", iPCAindex_1 + 1)

                                Dim vNodes_USI() As TreeNode = newTreeview.Nodes.Find(UpdateList_Member.sNodeKey.Substring(0, iPCAindex_1), False)
                                Dim vNodes_ModuleSubNode() As TreeNode

                                If vNodes_USI.Count = 0 Then
                                    'Create USI node if not existing
                                    Dim iCreatIndex As Integer = UpdateList_Member.sNodeKey.IndexOf("-")
                                    newTreeview.Nodes.Add(UpdateList_Member.sNodeKey.Substring(0, UpdateList_Member.sNodeKey.IndexOf("-")), "USI_" & UpdateList_Member.iUSINr.ToString("0"))
                                    ' The second lookup uses the USI number as text, which finds
                                    ' the node just added only when the key prefix equals that
                                    ' number.
                                    vNodes_USI = newTreeview.Nodes.Find(UpdateList_Member.iUSINr.ToString("0"), False)
                                End If

                                'Create module subnode if not existing
                                If vNodes_USI(0).Nodes.Find(UpdateList_Member.sNodeKey.Substring(0, iPCAindex_2), False).Count = 0 Then
                                    'Create module node if not existing
                                    If UpdateList_Member.iUSINr = 0 And UpdateList_Member.iModuleNr = 0 And UpdateList_Member.sNodeKey = "0-0-0" Then
                                        vNodes_USI(0).Nodes.Add(UpdateList_Member.sNodeKey.Substring(0, UpdateList_Member.sNodeKey.Length - 2), "Nios software")
                                    Else
                                        vNodes_USI(0).Nodes.Add(UpdateList_Member.sNodeKey.Substring(0, UpdateList_Member.sNodeKey.Length - 2), "Mod." & UpdateList_Member.iModuleNr.ToString)
                                    End If
                                End If

                                'Create module file node
                                vNodes_ModuleSubNode = vNodes_USI(0).Nodes.Find(UpdateList_Member.sNodeKey.Substring(0, iPCAindex_2), False)
                                ' A module keeps one file node; an existing one is replaced by the
                                ' loaded entry.
                                If vNodes_ModuleSubNode(0).Nodes.Count > 0 Then vNodes_ModuleSubNode(0).Nodes.RemoveAt(0)
                                vNodes_ModuleSubNode(0).Nodes.Add(UpdateList_Member.sNodeKey, IO.Path.GetFileName(UpdateList_Member.sFile_PathAndName))

                                'Add listcontextmenu to element 2 (vNodes_ModuleSubNode(0).Nodes(0))
                                vNodes_ModuleSubNode(0).FirstNode.ContextMenuStrip = cms_TreeViewNodes

                                'Sort the module subnodes
                                If vNodes_USI(0).Nodes.Count > 1 Then SortNodes(vNodes_USI(0).Nodes, True, False)
                                '------------------------------------------------------------------------------------------------------------------------------------

                                'Integrate in ist
                                If Not new_lst_Modules2Update.Contains(UpdateList_Member) Then new_lst_Modules2Update.Add(UpdateList_Member)
                            End If
                        End If
                    Loop
                    .Close()
                End With

                'Sort newlytreeview
                newTreeview.TreeViewNodeSorter = New NodeSorter
                newTreeview.Sort()

                'Set the new list of modules to be updated
                If new_lst_Modules2Update.Count > 0 Then
                    ' A file without entries leaves lst_Modules2Update unchanged, and after
                    ' ClearAllControls that means empty.
                    lst_Modules2Update = new_lst_Modules2Update

                    'Sort the list (just to be on the safe side)
                    Call SortUpdateList()

                    Call UpdateFileListLabel_Text_Update()
                End If

                ' This runs only after a No; clones of the loaded tree replace the live nodes.
                If bReplaceTreeView Then Call CopyTreeView(newTreeview, tv_ConectedModules)

                tv_ConectedModules.Refresh()
                tv_ConectedModules.ExpandAll()

                ' True is returned even when no entry was found.
                Return True
            Catch ex As Exception
                bLoadSuccessful = False
                If Not (xmlDataFileReader.ReadState = ReadState.Closed) Then xmlDataFileReader.Close()
                resReason = ShowMessage.ShowMessage.ShowMsg(sMsg:=ex,
                                                            sModuleName:="frm_FirmwareUpdate - LoadXUDTFile_Function",
                                                            iImage:=ShowMsgImage.Err)
            End Try
        Else
            resReason = ShowMsg("The .xudt file (" & Path.GetFileName(sXUDTFile_PathAndName) & ") is not available.",
                                ShowMsgImage.Warning,
                                "File not available.",
                                "Microsoft Sans Serif",
                                8)
        End If

        Return False
    End Function

    ''' <summary>
    ''' The file is written as UTF-16 XML with 4-space indentation, which LoadXUDTFile_Function's
    ''' reading depends on. The form is disabled while writing and enabled again afterwards, also
    ''' after an exception.
    ''' </summary>
    Private Function SaveXUDTFile_Function(ByVal sXUDTFile_PathAndName As String) As Boolean
        Dim uTF16bit As New UnicodeEncoding
        Dim xmlSettings As XmlWriterSettings
        Dim xmlWriter As XmlTextWriter
        Dim bReturnSave As Boolean = False

        If sXUDTFile_PathAndName <> String.Empty Then
            xmlSettings = New XmlWriterSettings With {
                                                    .Indent = True
                                                    }
            xmlWriter = New XmlTextWriter(sXUDTFile_PathAndName, uTF16bit)

            Try
                Call mod_Functions_Form_EnableTrue_DisableFalse(False)

                'New XML object
                With xmlWriter
                    .Formatting = System.Xml.Formatting.Indented
                    .Indentation = 4

                    .WriteStartDocument()

                    'Write message header
                    .WriteStartElement("PowerConfigAdvanced_FirmwareUpdate_XUDT")
                    .WriteComment(">>> This file contains firmware update information.")

                    'File date and time
                    .WriteElementString("FileDate", XmlConvert.ToString(DateTime.Now, "dd.MM.yyyy"))
                    .WriteElementString("FileTime", XmlConvert.ToString(DateTime.Now, "HH:mm:ss"))

                    'PCA version when creating ths file
                    .WriteElementString("PCA_Version", "7.9.8 / 04.09.2026")

                    For Each FWLstMember As strct_UpdateListMember In lst_Modules2Update
                        .WriteStartElement("UpdateInfo_Entry")
                        ' Element names, including the trailing ".", must match the strings
                        ' LoadXUDTFile_Function compares against.
                        .WriteElementString("USINr.", FWLstMember.iUSINr.ToString)
                        .WriteElementString("ModuleNr.", FWLstMember.iModuleNr.ToString)
                        .WriteElementString("File", FWLstMember.sFile_PathAndName)
                        .WriteElementString("NodeKey", FWLstMember.sNodeKey)
                        .WriteEndElement()
                    Next

                    'Close the update info data
                    .WriteEndElement()

                    .Close()

                    bReturnSave = True
                End With
            Catch ex As Exception
                If Not (xmlWriter.WriteState = WriteState.Closed) Then xmlWriter.Close()
                Call ShowMessage.ShowMessage.ShowMsg(sMsg:=ex,
                                                     sModuleName:="frm_FirmwareUpdate - SaveXUDTFile_Function",
                                                     iImage:=ShowMsgImage.Err)
            End Try

            Call mod_Functions_Form_EnableTrue_DisableFalse(True)
        End If

        Return bReturnSave
    End Function

    ''' <summary>
    ''' The collection is sorted in place by Text using String.CompareTo, swapping each pair by
    ''' removing and reinserting both nodes. With SortChildNodes, every subtree is sorted first.
    ''' Module texts run from "Mod.0" to "Mod.8" with single digits, so text order matches number
    ''' order.
    ''' </summary>
    Public Sub SortNodes(ByVal NodesCollection As TreeNodeCollection, _
           Optional Ascending As Boolean = True, _
    Optional SortChildNodes As Boolean = False)

        Dim nodeX As TreeNode        'a node
        Dim nodeY As TreeNode        'another node
        Dim iCurrIndex As Integer    'index of the node we are currently checking
        Dim iIndex As Integer        'index of a node with which we will *compare to*
        Dim iCompare As Integer      '1 means swap, -1 means don't

        'first sort the child nodes, if we need to
        If SortChildNodes Then
            Dim i As Integer
            For i = 0 To NodesCollection.Count - 1
                SortNodes(NodesCollection(i).Nodes, Ascending, SortChildNodes)
            Next
        End If

        'next sort these nodes
        For iCurrIndex = 0 To NodesCollection.Count - 1

            Console.WriteLine(NodesCollection(iCurrIndex).Text)
            For iIndex = NodesCollection.Count To iCurrIndex + 1 Step -1
                'compare backwards, to alphabetize
                'get our current node
                nodeX = NodesCollection(iCurrIndex)
                'and the node we are checking
                nodeY = NodesCollection(iIndex - 1)

                'now we can do our compare.
                iCompare = nodeX.Text.CompareTo(nodeY.Text)
                'if we're sorting Ascending, send a negative value to indicate that nodeY should be swapped
                'if we're sorting Descending, send a positive value to indicate that nodeY should be swapped
                If (Ascending And iCompare > 0) _
      Or (Not Ascending And iCompare < 0) Then

                    'we have two nodes, X and Y, and Y is bigger than X.  we need to swap these two.
                    'we will swap X with Y, so that Y's children are first, then X's children (after they're switched)
                    With NodesCollection
                        'references for our convenience:
                        'X is currently NodesCollection(iCurrIndex)
                        'Y is currently NodesCollection(iIndex-1)
                        'remove X and Y from the collection
                        .Remove(nodeX)      'Remove X from the collection
                        .Remove(nodeY)      'Remove Y from the collection

                        'and put the nodes back into the collection at the position we want.
                        'just insert Y, then X
                        .Insert(iCurrIndex, nodeY)
                        ' After both removals, inserting Y at iCurrIndex shifts later nodes by
                        ' one, so iIndex - 1 is again X's target position.
                        .Insert(iIndex - 1, nodeX)

                    End With
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' All target nodes are replaced with deep clones of the source's root nodes.
    ''' </summary>
    Private Sub CopyTreeView(ByVal TreeView_Source As TreeView, ByVal TreeView_Target As TreeView)
        TreeView_Target.Nodes.Clear()
        For Each tn As TreeNode In TreeView_Source.Nodes
            Dim cln_tn As TreeNode = tn.Clone
            TreeView_Target.Nodes.Add(cln_tn)
        Next
    End Sub

    Private Event evt_frmFirmwareUpdate_PerformUpdate(ByVal sender As Object, ByVal e As System.EventArgs)

    Private Sub USIRescanDone_GoForward(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any rescan-done event moves a running slave update on to FindOutModuleImageType; only
        ' Idle is ignored.
        If iSlaveFW_UpdateState <> enum_SlaveFW_UpdateStates.Idle Then
            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.FindOutModuleImageType
        End If
    End Sub

    ''' <summary>
    ''' This does not start the update itself. It starts the Timer_500ms chain, which reads FSP242
    ''' and raises evt_frmFirmwareUpdate_PerformUpdate only when the power converter is off.
    ''' </summary>
    Private Sub btn_Update_Click(sender As System.Object, e As System.EventArgs) Handles btn_Update.Click
        'Ensure the modules identified in the slave update list will be updated in the right order
        'In the first order: USI0 Mod0 and Mod1 (CPU and Nios system),
        'then all other slaves in standard rising sequence

        'Ensure that the FTCom operatio is not already doing something or is currently off... (this should not happen)
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            'Ensure that ATU_POWER is OFF. Afterwards raise the event for update. 
            'And the update goes with PerformUpdate
            iTimerState = enum_TimerStates.ReadMFUFSP242

            'Following iTimerState is to be reached
            iTimerNEXTState = enum_TimerStates.ProcessMFUFSP242ResponseStartUpdate

            Timer_500ms.Enabled = True

        Else
            ShowMsg("There is no active connection to the ACU system or parameters are currently being programmed.",
                    "Therefore no update is possible.",
                    ShowMsgImage.Information,
                    sButton1Text:="Currently no update possible",
                    sFontName:="Microsoft Sans Serif",
                    iFontSize:=8)
        End If
    End Sub

    ''' <summary>
    ''' Timer_500ms_Tick posts this, so it runs after that Tick has returned. Entries go in list
    ''' order, with the Nios entry first. USI 0 modules 0 and 1 use the master sequence and all
    ''' others the slave sequence. The first failure stops the list, and sReturnState and
    ''' sReturnString then describe that entry.
    ''' </summary>
    Private Sub PerformUpdate(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bSWUpdateSuccess As Boolean  'As Boolean

        'Init of returned strings - needed by the master and slave update process
        Dim sReturnState As String = String.Empty
        Dim sReturnString As String = String.Empty

        ' A No at the confirmation ends here without sending anything to the device.
        If ShowUpdateList() Then
            For Each FW2Upgrade As strct_UpdateListMember In lst_Modules2Update
                'Disable the forms while updating this entry
                Call mod_Functions_Form_EnableTrue_DisableFalse(False)
                If FW2Upgrade.iUSINr = 0 And (FW2Upgrade.iModuleNr = 0 Or FW2Upgrade.iModuleNr = 1) Then
                    bSWUpdateSuccess = MasterFW_SW_Update(FW2Upgrade.sFile_PathAndName, sReturnState, sReturnString)
                Else
                    bSWUpdateSuccess = SlaveFW_Update(FW2Upgrade.iUSINr, FW2Upgrade.iModuleNr, FW2Upgrade.sFile_PathAndName, sReturnState, sReturnString)
                End If

                If Not bSWUpdateSuccess Then Exit For
            Next
            Call mod_Functions_Form_EnableTrue_DisableFalse(True)

            If bSWUpdateSuccess Then
                ShowMsg("FW updated. Please load the configuration file And migrate the module/s if it Is necessary",
                        ShowMsgImage.Information,
                        "FW Update Completed",
                        "Microsoft Sans Serif",
                        8)
            Else
                ShowMsg("FW update failed within state: " & sReturnState & vbCrLf & sReturnString,
                        ShowMsgImage.Information,
                        "FW Update failed!",
                        "Microsoft Sans Serif",
                        8)
            End If
        End If
    End Sub

#Region " ProgressBarIsClosed event "


    ''' <summary>
    ''' These fields are Nothing while no bar is open; each bar's Closed handler resets its own
    ''' field.
    ''' </summary>
    Private WithEvents frm_ProgressBarSlave_evts As frm_ProgressBar
    Private WithEvents frm_ProgressBarMaster_evts As frm_ProgressBar

    ''' <summary>
    ''' Wrapped ProgressBarMaster's Progress Bar CloseManually function
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_ProgressBarMaster_evts_evt_frm_ProgressBar_Closed(sender As Object, e As ProgressBarEventArgs) Handles frm_ProgressBarMaster_evts.evt_frm_ProgressBar_Closed
        ' bProgressBarMasterClosedManually is read at the top of every pass in MasterFW_SW_Update
        ' and ends that loop. Assigning Nothing below detaches this WithEvents handler from the
        ' closed bar.
        bProgressBarMasterClosedManually = e.bShowWarningBeforeClose

        'Needed command to unregister from event
        frm_ProgressBarMaster_evts = Nothing

        'Suspend all USB activities immediately
        'iStatusFlags_FWUpdate Bitmask, being Bit 7: 1= abort programming safely (aborted by user or because of an error)
        ProjectWideVariables.iStatusFlags_FWUpdate = ProjectWideVariables.iStatusFlags_FWUpdate Or 128
    End Sub

    ''' <summary>
    ''' Wrapped ProgressBarSlave's Progress Bar CloseManually function
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_ProgressBarSlave_evts_evt_frm_ProgressBar_Closed(sender As Object, e As ProgressBarEventArgs) Handles frm_ProgressBarSlave_evts.evt_frm_ProgressBar_Closed
        ' bProgressBarSlaveClosedManually is read at the top of every pass in SlaveFW_Update and
        ' ends that loop. Bit 128 also stops the slave FSP045 wait early.
        bProgressBarSlaveClosedManually = e.bShowWarningBeforeClose

        'Needed command to unregister from event
        frm_ProgressBarSlave_evts = Nothing

        'Suspend all USB activities immediately
        'iStatusFlags_FWUpdate Bitmask, being Bit 7: 1= abort programming safely (aborted by user or because of an error)
        ProjectWideVariables.iStatusFlags_FWUpdate = ProjectWideVariables.iStatusFlags_FWUpdate Or 128
    End Sub

#End Region

#Region "Firmware update functions"

    ''' <summary>
    ''' This steps one module through enum_SlaveFW_UpdateStates. Many steps block the UI thread with
    ''' 2 s delays and pump messages with Application.DoEvents, so response events and timer ticks
    ''' still run. It returns True only when Done was reached.
    ''' </summary>
    Private Function SlaveFW_Update(ByVal iUSINr As Integer, iModNr As Integer, ByVal sFileNameAndPath As String, ByRef sReturnState As String, ByRef sReturnString As String) As Boolean
        Dim bReturn As Boolean

        Dim iImageType As Integer = 0 '0: Factory image 3: Application image
        Dim iCounter As Integer = 0
        Dim iTimerStarted As Integer = 0
        Dim iReleaseCounter As Integer = 0
        Dim iReturnState As Integer = 0

        Dim sMFU_FSPxxx_DataString As String = String.Empty


        Try
            ' The loop runs until Done or ErrorOccured, or until the
            ' user has closed the slave progress bar.
            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.CheckFileConformity
            Do While iSlaveFW_UpdateState <> enum_SlaveFW_UpdateStates.Done And iSlaveFW_UpdateState <> enum_SlaveFW_UpdateStates.ErrorOccured
                If bProgressBarSlaveClosedManually Then
                    Exit Do
                End If

                Select Case iSlaveFW_UpdateState
                    Case enum_SlaveFW_UpdateStates.Idle
                        'Do nothing - wait

                    Case enum_SlaveFW_UpdateStates.CheckFileConformity
                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.OpenProgressBar

                    Case enum_SlaveFW_UpdateStates.OpenProgressBar
                        'Wait until progress bar is shown and init the bar
                        '-------------------------------------------------------------------------------------------------------------------
                        Dim frmProgressBar As New frm_ProgressBar(New ProgressBarEventArgs(ProgressBarType:=frm_ProgressBar.ProgressBarType.Percentage,
                                                                                           sText:="Please wait: Updating USI" & iUSINr.ToString & " Mod" & iModNr.ToString,
                                                                                           iMax:=100,
                                                                                           iCurrentValue:=0,
                                                                                           sElementNameOrText:="Setting the Application image flash address",
                                                                                           bShowWarningBeforeClose:=False,
                                                                                           bSuppressBringToFront:=True),
                                                                  iTop:=0,
                                                                  iLeft:=0)
                        Me.frm_ProgressBarSlave_evts = frmProgressBar

                        While Not frm_ProgressBarSlave_evts.pbShown
                            Call Application.DoEvents()
                        End While
                        ' 4 is WriteFSP045AndSetApplicationImageAddress in
                        ' enum_SlaveFW_UpdateStates.
                        iReleaseCounter = 4
                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.DetermineDepthOfFSP045

                    Case enum_SlaveFW_UpdateStates.DetermineDepthOfFSP045
                        frm_ProgressBarSlave_evts.psElementNameOrText = "Determining depth of MFU FSP045."
                        ' Assigning 1 below overwrites the whole flag word: bit 0 marks the FSP045
                        ' read as pending, and every other bit, including the abort bit 128 set
                        ' when a progress bar is closed, is cleared.
                        ' EvaluateResponseOfReadFSPxx_Event clears bit 0 when the FSP045 response
                        ' arrives.
                        iCounter = 0

                        'Set FSP045 request flag
                        ProjectWideVariables.iStatusFlags_FWUpdate = 1

                        'Send "RD AB 12 00"
                        Call mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModNr, "FSP045_AlteraRemoteUpdateCmd", String.Empty)

                        ' The wait is at most 10 polls of 2 s (20 s). It ends early when the
                        ' response handler clears bit 0 or when bit 128 shows the progress bar was
                        ' closed.
                        Do While Convert.ToBoolean(ProjectWideVariables.iStatusFlags_FWUpdate And 1) And Not Convert.ToBoolean(ProjectWideVariables.iStatusFlags_FWUpdate And 128) And iCounter < 10
                            'Wait for response of FSP045
                            mod_Functions_DelayInMilliSeconds(2000)

                            iCounter += 1

                            Application.DoEvents()
                        Loop

                        ' A timeout and an abort produce the same error text.
                        If iCounter = 10 Or Convert.ToBoolean(ProjectWideVariables.iStatusFlags_FWUpdate And 128) Then
                            sReturnString = "Reading module FSP045 probably not executed."
                            iReturnState = iSlaveFW_UpdateState
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured
                        Else
                            ' iReleaseCounter holds the numeric state that follows the FSP045
                            ' read: 4 (WriteFSP045AndSetApplicationImageAddress) on the first
                            ' pass, and 20 (FindOutModuleImageType) after a reboot. Reordering
                            ' enum_SlaveFW_UpdateStates changes these targets.
                            iSlaveFW_UpdateState = iReleaseCounter
                        End If

                    Case enum_SlaveFW_UpdateStates.WriteFSP045AndSetApplicationImageAddress
                        ' The FSP045 write below sends the flash start address from the last
                        ' FSP045 response followed by six zeros. Resetting the flag word here also
                        ' clears bit 128.
                        frm_ProgressBarSlave_evts.psElementNameOrText = "Setting module Application Image base address."

                        'Reset FSP045 flag
                        ProjectWideVariables.iStatusFlags_FWUpdate = 0

                        'Now send a "WR FA 12 00 00 1010 00 00"
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr, "FSP045_AlteraRemoteUpdateCmd", sFSP045_FW_FlashStartAddress & "000000")

                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.TurnOffHighSpeedMode
                        '------------------------------------------------------------------------------------------------------------------------

                    Case enum_SlaveFW_UpdateStates.TurnOffHighSpeedMode
                        ' The FSP244 write goes to USI 0 module 0, not to the target. Its data
                        ' names the target with one hex digit each for USI and module plus "01";
                        ' for example, USI 11 module 2 gives "B201". A fixed 2 s pause follows
                        ' before the next step.
                        frm_ProgressBarSlave_evts.psElementNameOrText = "Turning off the HS mode"

                        'Switch the module to low speed for programming, then wait a moment
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP244_SW_ChangeUSIBitrate_ChangeUSIMode", iUSINr.ToString("X") & iModNr.ToString("X") & "01")
                        mod_Functions_DelayInMilliSeconds(2000)

                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ReadMFUFSP242

                    Case enum_SlaveFW_UpdateStates.ReadMFUFSP242
                        'Set timers state to ReadFSP242
                        iTimerState = enum_TimerStates.ReadMFUFSP242

                        'Following iTimerState is to be reached
                        iTimerNEXTState = enum_TimerStates.ProcessMFUFSP242SendEraseSectorsCmd

                        'Enable Timers
                        Timer_500ms.Enabled = True

                        ' The FSP242 read is handed to Timer_500ms here. The slave loop only
                        ' continues once a tick reaches ProcessMFUFSP242SendEraseSectorsCmd and
                        ' sets SendEraseSectorsCmd, so the timer must tick while PerformUpdate is
                        ' still running.
                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.WaitForMFUFSP242Response

                    Case enum_SlaveFW_UpdateStates.WaitForMFUFSP242Response
                        'Timer_500ms_Tick sets the next state when the FSP242 response was received
                        Application.DoEvents()

                    Case enum_SlaveFW_UpdateStates.SendEraseSectorsCmd
                        ' Three FSP041 writes go out in the fixed order 00, 07, 02. The polling
                        ' that follows expects the status to become "04" and then return to "00".
                        frm_ProgressBarSlave_evts.psElementNameOrText = "Erasing Sector(s)."

                        'Send "WR CB 12 00 00 07000107 00000001" => erase sector
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr, "FSP041_RemoteUpdateCommands", "00")
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr, "FSP041_RemoteUpdateCommands", "07")
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr, "FSP041_RemoteUpdateCommands", "02")

                        'Wait until the busy bit 0 BitMask is released
                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.FSP040WaitBusyBitSet

                    Case enum_SlaveFW_UpdateStates.FSP040WaitBusyBitSet
                        iCounter = 0

                        frm_ProgressBarSlave_evts.psElementNameOrText = "Waiting for the module flash erase action end."

                        ' FSP040 is polled every 2 s, at most 10 times (20 s), until the status is
                        ' "04". sFW_RemoteUpdateStatus holds the first two characters of the last
                        ' FSP040 response.
                        Do While (sFW_RemoteUpdateStatus <> "04") And (iCounter < 10)
                            'Send "RD C8 12 00 00 08 00000001" (FSP040: Remote Update Status)
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModNr, "FSP040_RemoteUpdateStatus", String.Empty)

                            'Wait for response of FSP040
                            mod_Functions_DelayInMilliSeconds(2000)

                            iCounter += 1

                            Application.DoEvents()
                        Loop

                        If iCounter = 10 Then
                            sReturnString = "Clear flash action probably Not executed. Busy remains on '0'"
                            iReturnState = iSlaveFW_UpdateState
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured
                        Else
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.FSP040WaitBusyBitClred
                        End If

                    Case enum_SlaveFW_UpdateStates.FSP040WaitBusyBitClred
                        iCounter = 0
                        ' This waits up to 20 polls of 2 s (40 s) for "00", twice the time allowed
                        ' for the busy bit to appear.
                        Do While (sFW_RemoteUpdateStatus <> "00") And (iCounter < 20)
                            'Send "RD C8 12 00 00 08 00000001" (FSP040: Remote Update Status)
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModNr, "FSP040_RemoteUpdateStatus", String.Empty)

                            'Wait for response of FSP040
                            mod_Functions_DelayInMilliSeconds(2000)

                            iCounter += 1

                            Application.DoEvents()
                        Loop

                        If iCounter = 20 Then
                            sReturnString = "Clear flash action probably not executed. Busy remains on '1'"
                            iReturnState = iSlaveFW_UpdateState
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured
                        Else
                            'Continue with the next state
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.StartProgrammingProcess
                        End If

                    Case enum_SlaveFW_UpdateStates.StartProgrammingProcess
                        ' This uses the same 00, 07 prefix as the erase sequence but ends in 04.
                        ' The module is then polled until its status reads "01".
                        frm_ProgressBarSlave_evts.psElementNameOrText = "Initializing the module programming process."

                        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr, "FSP041_RemoteUpdateCommands", "00")
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr, "FSP041_RemoteUpdateCommands", "07")
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr, "FSP041_RemoteUpdateCommands", "04")

                        'Wait until flash is ready to receive data.
                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.FSP040WaitFlashIsReadyToReceiveBitSet

                    Case enum_SlaveFW_UpdateStates.FSP040WaitFlashIsReadyToReceiveBitSet
                        iCounter = 0
                        ' This waits up to 10 polls of 2 s (20 s) for status "01".
                        Do While (sFW_RemoteUpdateStatus <> "01") And (iCounter < 10)
                            'Send "RD C8 12 00 00 08 00000001" (FSP040: Remote Update Status)
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModNr, "FSP040_RemoteUpdateStatus", String.Empty)

                            'Wait for response of FSP040
                            mod_Functions_DelayInMilliSeconds(2000)

                            iCounter += 1

                            Application.DoEvents()
                        Loop

                        If iCounter = 10 Then
                            sReturnString = "Module not ready to receive data."
                            iReturnState = iSlaveFW_UpdateState
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured
                        Else
                            'Continue with the next state
                            If frm_ProgressBarSlave_evts IsNot Nothing Then
                                ' The setup bar is disposed here because SendRBFFile opens its own
                                ' bar for the data transfer.
                                frm_ProgressBarSlave_evts.Dispose()
                                iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.DeactivateAllMFUTimers
                            End If
                        End If

                    Case enum_SlaveFW_UpdateStates.DeactivateAllMFUTimers
                        ' The current FSP242 CPU status is kept as 8 hex digits so
                        ' ActivateAllTimers can write it back. The status is then written with bit
                        ' 31 set, and again with bits 31 and 29 set. Example: status 00000005 is
                        ' written as 80000005 and then as A0000005.
                        Dim ulCPU_Status As ULong
                        ulCPU_Status = ProjectWideVariables.ulFSP242_CPUStatus_Received

                        'Remember the current CPU status to restore it afterwards
                        sMFU_FSPxxx_DataString = mod_Convert_LongToHexString(Convert.ToInt64(ulCPU_Status), 8)

                        ulCPU_Status = ulCPU_Status Or Convert.ToUInt64("80000000", 16)
                        Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP242_MFU_CPU_Status", mod_Convert_LongToHexString(Convert.ToInt64(ulCPU_Status), 8)))

                        ulCPU_Status = ulCPU_Status Or Convert.ToUInt64("20000000", 16)
                        Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP242_MFU_CPU_Status", mod_Convert_LongToHexString(Convert.ToInt64(ulCPU_Status), 8)))

                        'Now the RBF file could be programmed.
                        '------------------------------------------------------------------------------------------------------------------------
                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.SendRBFFile

                    Case enum_SlaveFW_UpdateStates.SendRBFFile
                        'Byte handler
                        iNrBytes2Rd = 256 'Byte Loop - Maximal Bytes Number to send in the FSP042 is 256bytes.

                        ' Example: a 600-byte file gives Ceiling(600 / 256) = 3 blocks. The
                        ' remaining length goes 600, 344, 88, 0, so the reads are 256, 256 and 88
                        ' bytes, and the last block is padded with 168 bytes of FF. An empty file
                        ' sends no block.
                        Dim lFSP42ByteFIleLength As Long = New FileInfo(sFileNameAndPath).Length
                        Dim iFSP042_NrBlocks As Integer = Convert.ToInt32(Math.Ceiling(lFSP42ByteFIleLength / iNrBytes2Rd))
                        Dim iMaxValueIncrementer As Integer = 0

                        ' The transfer bar is the only one created with bShowWarningBeforeClose
                        ' True. Using disposes it when this block is left.
                        Using frmProgressBar As New frm_ProgressBar(New ProgressBarEventArgs(ProgressBarType:=frm_ProgressBar.ProgressBarType.Percentage,
                                                                                             sText:="Please wait: Updating USI" & iUSINr.ToString & " Mod" & iModNr.ToString,
                                                                                             iMax:=iFSP042_NrBlocks,
                                                                                             iCurrentValue:=0,
                                                                                             sElementNameOrText:="data packets have already been sent",
                                                                                             bShowWarningBeforeClose:=True,
                                                                                             bSuppressBringToFront:=True),
                                                                    iTop:=0,
                                                                    iLeft:=0)
                            Me.frm_ProgressBarSlave_evts = frmProgressBar

                            'Now read the data from the selcted file
                            'and update the image
                            '----------------------------------------------------------------------------------------
                            br = New BinaryReader(New FileStream(sFileNameAndPath, FileMode.Open, FileAccess.Read))
                            Do While (lFSP42ByteFIleLength > 0)

                                ' iNrBytes2Rd already holds the exact remainder for the last
                                ' block, so every read returns the bytes it asks for.
                                byteRBF256B_Slice = br.ReadBytes(iNrBytes2Rd)
                                sFSP042Data = ByteArrayToHex(byteRBF256B_Slice)
                                iStrLength = sFSP042Data.Length

                                'Complement with aditional FF and send the rest of the data
                                If iNrBytes2Rd < 256 Then
                                    ' Every FSP042 block is 256 bytes, that is 512 hex characters;
                                    ' the padding fills the short last block up to that size.
                                    For i = 0 To 256 - iNrBytes2Rd - 1
                                        sFSP042Data += "FF"
                                    Next
                                End If
                                iStrLength = sFSP042Data.Length
                                'Wrap and send the block
                                Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr,
                                                                       "FSP042_RemoteUpdateData", sFSP042Data)
                                'length and number of bytes to be read reduced by iNrBytes2Rd (=256 initially)
                                lFSP42ByteFIleLength -= iNrBytes2Rd

                                'If the final length of the data is less than the 256bytes (iNrBytes2Rd) FSP040 (256bytes only) this will be read here
                                If lFSP42ByteFIleLength < 256 Then
                                    ' When the remainder reaches 0 this sets 0 and the loop ends,
                                    ' so a file whose length is a multiple of 256 gets no padding.
                                    iNrBytes2Rd = CInt(lFSP42ByteFIleLength)
                                Else
                                    iNrBytes2Rd = 256
                                End If
                            Loop
                            br.Close()

                            'Wait until all commands are sent
                            Dim iDiff As Integer = FriendGlobal_iUSBSendingBufferWriteInIndex - FriendGlobal_iUSBSendingBufferReadOutIndex

                            ' So far the blocks have only been queued in the USB send buffer. This
                            ' loop waits until the read-out index reaches the write-in index. It
                            ' advances the bar once for each observed change in the distance
                            ' between the two, and raises the maximum if more changes are counted
                            ' than there are blocks.
                            Do While FriendGlobal_iUSBSendingBufferReadOutIndex <> FriendGlobal_iUSBSendingBufferWriteInIndex
                                If bProgressBarSlaveClosedManually Then
                                    FriendGlobal_iUSBSendingBufferReadOutIndex = FriendGlobal_iUSBSendingBufferWriteInIndex - 1
                                Else
                                    If iDiff <> FriendGlobal_iUSBSendingBufferWriteInIndex - FriendGlobal_iUSBSendingBufferReadOutIndex Then
                                        iDiff = FriendGlobal_iUSBSendingBufferWriteInIndex - FriendGlobal_iUSBSendingBufferReadOutIndex
                                        iMaxValueIncrementer += 1

                                        If iMaxValueIncrementer > frm_ProgressBarSlave_evts.piMaxValue Then
                                            frm_ProgressBarSlave_evts.piMaxValue = iMaxValueIncrementer
                                        End If

                                        frm_ProgressBarSlave_evts.piCurrentValue = iMaxValueIncrementer
                                    End If
                                End If

                                'Update the screen
                                Application.DoEvents()
                            Loop

                        End Using

                        'Set the timers active and proceed to the next state
                        '-------------------------------------------------------------------------------------------------------------------
                        sMFU_FSPxxx_DataString = ActivateAllTimers(sMFU_FSPxxx_DataString)
                        '-------------------------------------------------------------------------------------------------------------------

                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ActivateAllMFUTimers

                    Case enum_SlaveFW_UpdateStates.ActivateAllMFUTimers
                        'Call the wrapped timer activating function
                        '------------------------------------------------------------------------------------------------------------------------
                        sMFU_FSPxxx_DataString = ActivateAllTimers(sMFU_FSPxxx_DataString)
                        '------------------------------------------------------------------------------------------------------------------------

                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.SendNOPToCloseAction

                    Case enum_SlaveFW_UpdateStates.SendNOPToCloseAction
                        'Show progress bar
                        '-------------------------------------------------------------------------------------------------------------------
                        Dim frmProgressBar As New frm_ProgressBar(New ProgressBarEventArgs(ProgressBarType:=frm_ProgressBar.ProgressBarType.Percentage,
                                                                                           sText:="Please wait: Updating USI" & iUSINr.ToString & " Mod" & iModNr.ToString,
                                                                                           iMax:=100,
                                                                                           iCurrentValue:=0,
                                                                                           sElementNameOrText:="SendNOPToCloseAction",
                                                                                           bShowWarningBeforeClose:=False,
                                                                                           bSuppressBringToFront:=True),
                                                                  iTop:=0,
                                                                  iLeft:=0)
                        Me.frm_ProgressBarSlave_evts = frmProgressBar
                        '-------------------------------------------------------------------------------------------------------------------

                        'Send a command to the module which will cause the end of the FW update date expectation state
                        'This FSP041 RemoteUpdateCommand 00 is causing a message in the module: "REMOTE_UPDATEM1: Received NOP".
                        '-------------------------------------------------------------------------------------------------------------------------------
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModNr, "FSP041_RemoteUpdateCommands", "00")

                        iCounter = 0
                        ' The NOP write ends the data reception. The module is then polled up to
                        ' 10 times at 2 s intervals (20 s) for status "00".
                        Do While sFW_RemoteUpdateStatus <> "00" And iCounter < 10
                            'Wait a moment
                            Call mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModNr, "FSP040_RemoteUpdateStatus", String.Empty)
                            Call mod_Functions_DelayInMilliSeconds(2000)
                            iCounter += 1
                        Loop

                        If iCounter = 10 Then
                            sReturnString = "NOP command probably not executed."
                            iReturnState = iSlaveFW_UpdateState
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured
                        Else
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.RescanUSIs
                        End If

                    Case enum_SlaveFW_UpdateStates.RescanUSIs
                        frm_ProgressBarSlave_evts.psElementNameOrText = "Performing an USI (re)scan"
                        ' The rescan runs on frm_Setup. Its completion event reaches
                        ' USIRescanDone_GoForward, which moves this loop out of RescanUSIsRunning.
                        frm_ProgressBarSlave_evts.pbSuppressBringToFront = True

                        'Start the USI rescan on frm_Setup
                        Call mod_Events_frmFirmwareUpdate_StartUSIsRescan_On_frmSetup(Me, EventArgs.Empty)

                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.RescanUSIsRunning

                    Case enum_SlaveFW_UpdateStates.RescanUSIsRunning
                        'DON'T TOUCH THIS PART OF CODE.
                        'When the rescan has ended, USIRescanDone_GoForward is called,
                        'which sets iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.FindOutModuleImageType
                        'and so the update goes forward
                        Application.DoEvents()

                    Case enum_SlaveFW_UpdateStates.TurnOnHighSpeed

                    Case enum_SlaveFW_UpdateStates.FindOutModuleImageType
                        frm_ProgressBarSlave_evts.pbSuppressBringToFront = False
                        ' iTimerStarted counts the reboots already done. Image type 0 (factory)
                        ' gets up to two reboots and type 3 (application) gets one before the
                        ' sequence moves on to MaybeRebootMFUAsWell.
                        frm_ProgressBarSlave_evts.psElementNameOrText = "Finding out which image is currently running on the module."

                        'Find out which image is currently running. (factory or application image)
                        If Not FindOutCurrentlyLoadedImageType(iUSINr, iModNr, iImageType) Then
                            sReturnString = "It was not possible to determine the image type of the module."
                            iReturnState = iSlaveFW_UpdateState
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured
                        ElseIf (iImageType = 0 And iTimerStarted < 2) Or (iImageType = 3 And iTimerStarted < 1) Then
                            'The module has to be rebooted (a factory image may need a second reboot)
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.RebootModule
                        ElseIf (iImageType = 0 And iTimerStarted >= 2) Or (iImageType = 3 And iTimerStarted >= 1) Then
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.MaybeRebootMFUAsWell
                        Else
                            iReturnState = iSlaveFW_UpdateState
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured
                        End If

                    Case enum_SlaveFW_UpdateStates.RebootModule
                        'Reboot the module so that the newly programmed image is loaded
                        'Configure progress bar
                        '-------------------------------------------------------------------------------------------------------------------
                        frm_ProgressBarSlave_evts.piProgressBarType = frm_ProgressBar.ProgressBarType.Percentage
                        frm_ProgressBarSlave_evts.piMaxValue = 100
                        frm_ProgressBarSlave_evts.piCurrentValue = 0
                        frm_ProgressBarSlave_evts.pbShowValues = False
                        frm_ProgressBarSlave_evts.psText = "Please wait: Updating USI" & iUSINr.ToString & " Mod" & iModNr.ToString
                        If iImageType = 0 Then
                            frm_ProgressBarSlave_evts.psElementNameOrText = "Factory Image - Rebooting module - this may take a while."
                        Else
                            frm_ProgressBarSlave_evts.psElementNameOrText = "Application Image - Rebooting module two times - this may take a while."
                        End If
                        '-------------------------------------------------------------------------------------------------------------------

                        ReloadImage(iUSINr, iModNr, sFSP045_FW_FlashStartAddress & "001010", 11000)
                        ' The count is raised after the reload, so FindOutModuleImageType compares
                        ' against reboots already done. The reload write is the FSP045 address
                        ' followed by 001010, then an 11 s pause.
                        iTimerStarted += 1
                        'After determining the depth of FSP045 continue with FindOutModuleImageType
                        iReleaseCounter = 20
                        ' With iReleaseCounter at 20 (FindOutModuleImageType), the FSP045 address
                        ' is read again after the reboot before the image type is checked.
                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.DetermineDepthOfFSP045

                    Case enum_SlaveFW_UpdateStates.MaybeRebootMFUAsWell
                        ' Only USI 11 triggers an MFU reboot here. The master sequence starts at
                        ' OpenProgressBar with next state 9 (FindOutModuleImageType), so it skips
                        ' the file checks and programming. The empty file name selects the
                        ' "Rebooting MFU" title.
                        If iUSINr = 11 Then
                            Dim sRebootReturnState As String = String.Empty
                            Dim sRebootReturnString As String = String.Empty

                            'Reboot the MFU as well
                            If MasterFW_SW_Update(String.Empty, sRebootReturnState, sRebootReturnString, enum_MasterFW_SW_UpdateStates.OpenProgressBar, enum_MasterFW_SW_UpdateStates.FindOutModuleImageType) Then
                                'If MFU rebooting was successful
                                iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.Done
                            Else
                                sReturnState = sRebootReturnState
                                sReturnString = sRebootReturnString & " - while rebooting MFU."
                                iReturnState = iSlaveFW_UpdateState

                                iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured
                            End If
                        Else
                            'No reboot is needed so set the state to Done
                            iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.Done
                        End If

                    Case enum_SlaveFW_UpdateStates.ErrorOccured

                    Case enum_SlaveFW_UpdateStates.Done
                        iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.Idle


                End Select
            Loop

        Catch ex As Exception
            Dim UIResult As DialogResult = ShowMsg(ex.Message,
                                                   "frm_FirmwareUpdate - ACU_SlaveFW_Update",
                                                   ShowMsgImage.Warning)
        End Try

        'If there are currently active timers, shut them down safely
        Call ActivateAllTimers(sMFU_FSPxxx_DataString)

        ' After a manual close, the bar's Closed handler has already set frm_ProgressBarSlave_evts
        ' to Nothing, so there is nothing to dispose. The flag is reset here so the next update
        ' does not stop at once.
        If bProgressBarSlaveClosedManually Then
            sReturnString = "The progress bar was closed manually by the user."
            bProgressBarSlaveClosedManually = False
        Else
            'Close the progress bar
            If frm_ProgressBarSlave_evts IsNot Nothing Then
                frm_ProgressBarSlave_evts.Dispose()
            End If
        End If

        ' bReturn starts False, so both error branches return False. sReturnState reads "<number>:
        ' <name>": the number is the failing state when one was recorded, and the name is that of
        ' the current state. For example, a timeout in FSP040WaitBusyBitSet gives "9:
        ' ErrorOccured".
        If iSlaveFW_UpdateState <> enum_SlaveFW_UpdateStates.Done Then
            'Set return states
            If iReturnState <> 0 Then
                sReturnState = iReturnState.ToString & ": " & System.Enum.GetName(GetType(enum_SlaveFW_UpdateStates), iSlaveFW_UpdateState)
            Else
                sReturnState = iSlaveFW_UpdateState.ToString & ": " & System.Enum.GetName(GetType(enum_SlaveFW_UpdateStates), iSlaveFW_UpdateState)
                bReturn = False
            End If
        Else
            bReturn = True
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' This writes the saved FSP242 CPU status back twice and returns an empty string, which
    ''' callers store. The restore therefore goes out at most once per saved status. After
    ''' SendRBFFile has sent it, the ActivateAllMFUTimers state and the call after the loop pass an
    ''' empty string and write nothing. If the loop ends early with a status still saved, the call
    ''' after the loop sends it.
    ''' </summary>
    Private Function ActivateAllTimers(ByVal s As String) As String
        'Reactivate all MFU timers
        If s <> String.Empty Then
            Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP242_MFU_CPU_Status", s))
            Call mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP242_MFU_CPU_Status", s))
            s = String.Empty
        End If

        ActivateAllTimers = s
    End Function

    ''' <summary>
    ''' For example, bytes 0A and FF give "0AFF"; 256 bytes give 512 characters.
    ''' </summary>
    Private Function ByteArrayToHex(ByRef HexByteArray As Byte()) As String
        Dim sb As New StringBuilder

        For Each b As Byte In HexByteArray
            sb.Append(Convert.ToInt32(b).ToString("X2"))
        Next

        Return sb.ToString
    End Function


    Private Function MasterFW_SW_Update(ByVal sFileNameAndPath As String, ByRef sReturnState As String, ByRef sReturnString As String, Optional iUpdateState As Integer = enum_MasterFW_SW_UpdateStates.CheckFileConformity, Optional iUpdateNEXTState As Integer = 0) As Boolean
        Dim bReturn As Boolean
        Dim uiFileSize As UInteger

        Dim iCounter As Integer = 0
        Dim iImageType As Integer = 0 ''0: Factory image 3: Application image
        Dim iTimerStarted As Integer = 0
        Dim iReturnState As Integer = 0

        ' iUpdateState and iUpdateNEXTState let a caller enter mid-sequence. The default start,
        ' CheckFileConformity, sets the state after the FSP045 read to 4
        ' (WriteFSP045AndSetApplicationImageAddress).
        Dim iUpdateState_Current As Integer = iUpdateState
        Dim iUpdateState_Next As Integer = iUpdateNEXTState

        'Determine if the progrssbar is openned before
        Dim bProgressBarStillOpen As Boolean = False
        If frm_ProgressBarMaster_evts IsNot Nothing Then bProgressBarStillOpen = True

        'This is needed when the .s19 file is selected.
        'The second line of this file contains the logical address.
        Dim sr As StreamReader
        Dim sStartLogicAddrNIOS As String

        Try
            ' The loop also stops at the top of a pass once the master bar has been closed by the
            ' user.
            Do While iUpdateState_Current <> enum_MasterFW_SW_UpdateStates.ErrorOccured And iUpdateState_Current <> enum_MasterFW_SW_UpdateStates.Done
                If bProgressBarMasterClosedManually Then
                    Exit Do
                End If


                Select Case iUpdateState_Current
                    Case enum_MasterFW_SW_UpdateStates.Idle
                        'Do nothing - wait

                    Case enum_MasterFW_SW_UpdateStates.CheckFileConformity
                        'In this state its checked if the selected .s19 file is addressed for the MFU flash
                        iUpdateState_Next = enum_MasterFW_SW_UpdateStates.WriteFSP045AndSetApplicationImageAddress 'Jump to state 4

                        ' Only .s19 files are checked; .rbf files go straight to OpenProgressBar.
                        If Path.GetExtension(sFileNameAndPath).ToLower = ".s19" Then
                            'Reading only the first two lines of the file
                            sr = My.Computer.FileSystem.OpenTextFileReader(sFileNameAndPath)
                            ' The second line of an S-record file is read; for an S3 record,
                            ' characters 4 to 11 are the 32-bit address that follows the type and
                            ' byte count. A second line shorter than 12 characters, or a file with
                            ' only one line, throws into the Catch.
                            sStartLogicAddrNIOS = sr.ReadLine()
                            sStartLogicAddrNIOS = sr.ReadLine()
                            sr.Close()

                            If (Not sStartLogicAddrNIOS.Substring(4, 8).Contains("00100000")) Then
                                Dim MsgResult As DialogResult
                                'Wrong logical address of the SW image programming file
                                MsgResult = ShowMsg("The start address of the .s19 file for programming the NIOS is incorrect." & vbCr &
                                                    "Expected: 0x00100000" & vbCr &
                                                    "Found    : 0x" & sStartLogicAddrNIOS.Substring(4, 8) & vbCr &
                                                    "The programming of the NIOS is aborted.",
                                                    "Click CONTINUE if any further firmware updates are to be carried out." & vbCr & _
                                                    "Click CANCEL to completely terminate the FW update.",
                                                    ShowMsgImage.Err,
                                                    ButtonSet2:=ShowMsgButtons.Continue_AbortCancel,
                                                    DefaultButton:=ShowMsgDefaultButton.Button3,
                                                    sButton1Text:="Problem with the .s19 file",
                                                    sFontName:="Microsoft Sans Serif",
                                                    iFontSize:=8)
                                ' Continue ends this entry as Done, so PerformUpdate goes on with
                                ' the next entry without programming the NIOS. Cancel returns an
                                ' error and stops the whole list.
                                If MsgResult = DialogResult.Cancel Then
                                    iUpdateState_Current = enum_MasterFW_SW_UpdateStates.ErrorOccured
                                Else
                                    iUpdateState_Current = enum_MasterFW_SW_UpdateStates.Done
                                End If
                                ' Exit Select skips the jump to OpenProgressBar, so no bar is
                                ' opened for a rejected file.
                                Exit Select
                            End If
                        End If
                        iUpdateState_Current = enum_MasterFW_SW_UpdateStates.OpenProgressBar

                    Case enum_MasterFW_SW_UpdateStates.OpenProgressBar
                        'Wait until progress bar is shown and init the bar
                        '-------------------------------------------------------------------------------------------------------------------
                        Dim sProgressTitle As String
                        If sFileNameAndPath = String.Empty Then
                            'There is no file selected here because this state is reached when the MFU only needs a reboot
                            sProgressTitle = "Please wait: Rebooting MFU"
                        Else
                            If Path.GetExtension(sFileNameAndPath).ToLower = ".s19" Then
                                sProgressTitle = "Please wait: Updating NIOS SW (Check TFT display)"
                            Else
                                sProgressTitle = "Please wait: Updating MFU FW (Check TFT display)"
                            End If
                        End If

                        Dim frmProgressBar As New frm_ProgressBar(New ProgressBarEventArgs(ProgressBarType:=frm_ProgressBar.ProgressBarType.Percentage,
                                                                                           sText:=sProgressTitle,
                                                                                           iMax:=100,
                                                                                           iCurrentValue:=0,
                                                                                           sElementNameOrText:=sProgressTitle,
                                                                                           bShowWarningBeforeClose:=False,
                                                                                           bSuppressBringToFront:=True),
                                                                  iTop:=0,
                                                                  iLeft:=0)

                        Me.frm_ProgressBarMaster_evts = frmProgressBar

                        ' The bar must be shown before the following states write their texts into
                        ' frm_ProgressBarMaster_evts.
                        While Not frm_ProgressBarMaster_evts.pbShown
                            Call Application.DoEvents()
                        End While
                        iUpdateState_Current = enum_MasterFW_SW_UpdateStates.DetermineDepthOfFSP045

                    Case enum_MasterFW_SW_UpdateStates.DetermineDepthOfFSP045
                        frm_ProgressBarMaster_evts.psElementNameOrText = "Determining depth of MFU FSP045."
                        ' This wait does not test the abort bit 128. It ends only on the FSP045
                        ' response or after 10 polls of 2 s (20 s).
                        iCounter = 0

                        'Set FSP045 request flag
                        ProjectWideVariables.iStatusFlags_FWUpdate = 1

                        'Send "RD AB 12 00"
                        Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP045_AlteraRemoteUpdateCmd", String.Empty)

                        'Wait for response of FSP045
                        Do While Convert.ToBoolean(ProjectWideVariables.iStatusFlags_FWUpdate And 1) And iCounter < 10

                            mod_Functions_DelayInMilliSeconds(2000)

                            iCounter += 1

                            Application.DoEvents()
                        Loop

                        If iCounter = 10 Then
                            sReturnString = "Reading module FSP045 probably not executed."
                            iReturnState = iUpdateState_Current
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.ErrorOccured
                        Else
                            'Reset FSP045 flag
                            ProjectWideVariables.iStatusFlags_FWUpdate = 0
                            ' iUpdateState_Next is 4 after CheckFileConformity,
                            ' FindOutModuleImageType after an application-image reboot, or the
                            ' value the caller passed when entering at OpenProgressBar.
                            iUpdateState_Current = iUpdateState_Next 'The next state depends on the calling condition of this function
                        End If

                    Case enum_MasterFW_SW_UpdateStates.WriteFSP045AndSetApplicationImageAddress
                        frm_ProgressBarMaster_evts.psElementNameOrText = "Setting MFU Application Image base address."

                        'Now send a "WR FA 12 00 00 1010 00 00"
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP045_AlteraRemoteUpdateCmd", sFSP045_FW_FlashStartAddress & "000000")

                        iUpdateState_Current = enum_MasterFW_SW_UpdateStates.CheckFileSizeAndGenerateCommand

                    Case enum_MasterFW_SW_UpdateStates.CheckFileSizeAndGenerateCommand
                        frm_ProgressBarMaster_evts.psElementNameOrText = "Determining programming file size."

                        'Find size of file and generate command
                        Dim MFU_File As System.IO.FileInfo = New System.IO.FileInfo(sFileNameAndPath)
                        ' Convert.ToUInt32 throws for files of 4 GiB or more, which ends in the
                        ' Catch. Below that size, the hex size has at most 8 digits.
                        uiFileSize = Convert.ToUInt32(MFU_File.Length)
                        sMasterFileSize = uiFileSize.ToString("X")

                        ' The hex size is left-padded to 8 digits, for example 107187 bytes is
                        ' 1A2B3 and becomes 0001A2B3. The loop runs 8 minus the length times.
                        If sMasterFileSize.Length < 8 Then
                            sMasterFileSize8Symbols = sMasterFileSize
                            For i = 0 To 7 - sMasterFileSize.Length
                                sMasterFileSize8Symbols = "0" & sMasterFileSize8Symbols
                            Next
                        ElseIf sMasterFileSize.Length > 8 Then
                            sMasterFileSize8Symbols = "00000000"
                            sReturnString = "File size too big!"
                            iReturnState = iUpdateState_Current
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.ErrorOccured
                            ' Exit Do skips every remaining state, and the caller gets the error
                            ' text set here.
                            Exit Do
                        Else
                            sMasterFileSize8Symbols = sMasterFileSize
                        End If

                        ' A .s19 file selects FSP252 with the prefix "UAS"; any other file selects
                        ' FSP253 with "UAI". The 8-digit size follows the prefix, for example
                        ' "UAS0001A2B3".
                        If Path.GetExtension(sFileNameAndPath).ToLower = ".s19" Then
                            sMasterFSP_Nr = "FSP252_ UpdateMFU_CFI_SoftwareViaRemote"
                            sMasterDtCmd = "UAS" & sMasterFileSize8Symbols
                        Else
                            sMasterFSP_Nr = "FSP253_UpdateMFU_EPCS_FirmwareViaRemote"
                            sMasterDtCmd = "UAI" & sMasterFileSize8Symbols
                        End If

                        iUpdateState_Current = enum_MasterFW_SW_UpdateStates.SendCommand

                    Case enum_MasterFW_SW_UpdateStates.SendCommand
                        frm_ProgressBarMaster_evts.psElementNameOrText = "Sending update command to MFU."

                        'Send command
                        Call mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, sMasterFSP_Nr, sMasterDtCmd)
                        mod_Functions_DelayInMilliSeconds(2000)

                        iUpdateState_Current = enum_MasterFW_SW_UpdateStates.SendProgrammingFile

                    Case enum_MasterFW_SW_UpdateStates.SendProgrammingFile
                        'Use the file size to determine depth and handle data
                        frm_ProgressBarMaster_evts.psElementNameOrText = "Sending programming file: " & uiFileSize.ToString & " bytes. Please wait!"

                        'prepare file reading
                        br = New BinaryReader(New FileStream(sFileNameAndPath, FileMode.Open, FileAccess.Read))
                        Try

                        ' The whole file goes out in one FT_Write_Bytes call on FT_Handle rather
                        ' than through mod_Events_WriteIntoUSBSendBuffer; a status other than 0
                        ' counts as failure. The array is replaced by the one ReadBytes returns.
                        Dim FileStreamArray(uiFileSize - 1) As Byte
                        Dim iBytesWritten As Integer = 0

                        'Read into buffer array
                        FileStreamArray = br.ReadBytes(CInt(uiFileSize))

                        'Write bytes to device
                        FT_Status = FT_Write_Bytes(FT_Handle, FileStreamArray(0), CInt(uiFileSize), iBytesWritten)

                        'Check if writing failed and take action
                        If FT_Status <> 0 Then
                            sReturnString = "Failed to update the MFU FW/SW."
                            iReturnState = iUpdateState_Current
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.ErrorOccured
                        Else
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.WaitForProgrammingFW_SWDone
                        End If
                        Finally
                            br.Close()
                        End Try

                    Case enum_MasterFW_SW_UpdateStates.WaitForProgrammingFW_SWDone
                        ' There is no wait in this state; the next one drains the send buffer and
                        ' waits for FSP046 inside FindOutCurrentlyLoadedImageType.
                        iUpdateState_Current = enum_MasterFW_SW_UpdateStates.FindOutModuleImageType

                    Case enum_MasterFW_SW_UpdateStates.FindOutModuleImageType
                        'Find out which image is currently running. (factory or application image)
                        frm_ProgressBarMaster_evts.psElementNameOrText = "Finding out which image is currently running on MFU."

                        If Not FindOutCurrentlyLoadedImageType(0, 0, iImageType) Then
                            sReturnString = "It was not possible to determine the image type of the MFU."
                            iReturnState = iUpdateState_Current
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.ErrorOccured
                        ElseIf (iImageType = 0 And iTimerStarted < 2) Or (iImageType = 3 And iTimerStarted < 1) Then
                            'The MFU has to be rebooted (a factory image may need a second reboot)
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.RebootModule
                        ElseIf (iImageType = 0 And iTimerStarted >= 2) Or (iImageType = 3 And iTimerStarted >= 1) Then
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.Done
                        Else
                            sReturnString = "It was not possible to start the MFU application image.."
                            iReturnState = iUpdateState_Current
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.ErrorOccured
                        End If

                    Case enum_MasterFW_SW_UpdateStates.RebootModule
                        ' The MFU gets a 20 s pause after the reload write, against 11 s for a
                        ' slave module.
                        Dim iReloadTime As Integer = 20000

                        'Find out which image is currently running. (factory or application image)
                        If iImageType = 0 Then
                            frm_ProgressBarMaster_evts.psElementNameOrText = "Factory Image - Rebooting MFU - this may take a while."
                        Else
                            frm_ProgressBarMaster_evts.psElementNameOrText = "Application Image - Rebooting MFU two times - this may take a while."
                        End If

                        ReloadImage(0, 0, sFSP045_FW_FlashStartAddress & "001010", iReloadTime)

                        ' A factory image ends after a single reboot here, while an application
                        ' image is reloaded and checked again. iTimerStarted only counts the
                        ' application-image reboots.
                        If iImageType = 0 Then
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.Done
                        Else
                            iTimerStarted += 1
                            iUpdateState_Next = enum_MasterFW_SW_UpdateStates.FindOutModuleImageType

                            'Determine depth of FSP045 - this state is always running into the application image
                            iUpdateState_Current = enum_MasterFW_SW_UpdateStates.DetermineDepthOfFSP045
                        End If


                    Case enum_MasterFW_SW_UpdateStates.SomethingWentWrong

                    Case enum_MasterFW_SW_UpdateStates.ErrorOccured
                        'Exit update procedure

                    Case enum_MasterFW_SW_UpdateStates.Done

                End Select
            Loop

        Catch ex As Exception
            Dim UIResult As DialogResult = ShowMsg(ex.Message,
                                                   "",
                                                   ShowMsgImage.Information,
                                                   sFontName:="Microsoft Sans Serif",
                                                   iFontSize:=8)
        End Try

        'Close the progress bar
        If frm_ProgressBarMaster_evts IsNot Nothing Then
            If bProgressBarMasterClosedManually Then
                sReturnString = "The progress bar was closed manually by the user."
                bProgressBarMasterClosedManually = False
            Else
                'Close the progress bar
                If frm_ProgressBarMaster_evts IsNot Nothing Then
                    frm_ProgressBarMaster_evts.Dispose()
                End If
            End If
        End If

        If iUpdateState_Current <> enum_MasterFW_SW_UpdateStates.Done Then
            'Set return states
            If iReturnState <> 0 Then
                sReturnState = iReturnState.ToString & ": " & System.Enum.GetName(GetType(enum_MasterFW_SW_UpdateStates), iUpdateState_Current)
            Else
                sReturnState = iUpdateState_Current.ToString & ": " & System.Enum.GetName(GetType(enum_MasterFW_SW_UpdateStates), iUpdateState_Current)
                bReturn = False
            End If
        Else
            bReturn = True
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' The send buffer is drained before each of the two FSP045 writes (address plus 000100, then
    ''' address plus 000000). The FSP046 reply then decides the image type. The function returns
    ''' False after 10 polls of 2 s (20 s) without a reply.
    ''' </summary>
    Private Function FindOutCurrentlyLoadedImageType(ByVal iUSINr As Integer, iModuleNr As Integer, ByRef _iImageType As Integer) As Boolean
        Dim iCounter As Integer = 0

        While FriendGlobal_iUSBSendingBufferReadOutIndex <> FriendGlobal_iUSBSendingBufferWriteInIndex
            Application.DoEvents()
        End While
        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModuleNr, "FSP045_AlteraRemoteUpdateCmd", sFSP045_FW_FlashStartAddress & "000100")

        While FriendGlobal_iUSBSendingBufferReadOutIndex <> FriendGlobal_iUSBSendingBufferWriteInIndex
            Application.DoEvents()
        End While
        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModuleNr, "FSP045_AlteraRemoteUpdateCmd", sFSP045_FW_FlashStartAddress & "000000")

        'Wait for response of FSP046
        iCounter = 0
        ' Assigning 4 marks the FSP046 read as pending (bit 2) and starts with bit 3 cleared, so a
        ' stale application-image bit cannot survive.
        ProjectWideVariables.iStatusFlags_FWUpdate = 4
        Call mod_Events_WriteIntoUSBSendBuffer("RD", iUSINr, iModuleNr, "FSP046_AlteraRemoteUpdateStatus", String.Empty)
        Do While Convert.ToBoolean(ProjectWideVariables.iStatusFlags_FWUpdate And 4) And iCounter < 10
            'Wait for response of FSP046
            mod_Functions_DelayInMilliSeconds(2000)

            iCounter += 1
        Loop

        If iCounter = 10 Then
            Return False
        Else
            ' Bit 3 set means the response named image type 3 (application); anything else counts
            ' as factory (0).
            If Convert.ToBoolean(ProjectWideVariables.iStatusFlags_FWUpdate And 8) Then
                _iImageType = 3
            Else
                _iImageType = 0
            End If

            'Reset FSP045 flags
            '----------------------------------------------------------------------------------------------------------------------------
            ProjectWideVariables.iStatusFlags_FWUpdate = 0
            '----------------------------------------------------------------------------------------------------------------------------
            Return True
        End If
    End Function

    ''' <summary>
    ''' The send buffer is drained first so the reload write is the only command queued. The UI
    ''' thread then blocks for iDelay milliseconds.
    ''' </summary>
    Private Sub ReloadImage(ByVal iUSINr As Integer, iModuleNr As Integer, ByVal _sFSP045WRData As String, ByVal iDelay As Integer)
        'Wait until all commands are sent
        Do While FriendGlobal_iUSBSendingBufferReadOutIndex <> FriendGlobal_iUSBSendingBufferWriteInIndex
            Application.DoEvents()
        Loop

        Call mod_Events_WriteIntoUSBSendBuffer("WR", iUSINr, iModuleNr, "FSP045_AlteraRemoteUpdateCmd", _sFSP045WRData)
        mod_Functions_DelayInMilliSeconds(iDelay)
    End Sub

    ''' <summary>
    ''' USI 0 module 0 is listed as MFU for .rbf or NIOS for .s19; every other entry, including USI
    ''' 0 module 1, is listed as "USI: i Mod.j".
    ''' </summary>
    Private Function ShowUpdateList() As Boolean
        Dim sUpdateListMessage As String = String.Empty

        'Click yes on cases also when dialog is ignoring and just the message appears on the screen
        Dim bReturn As Boolean = True

        'Create message
        '-------------------------------------------------------------------------------
        For Each tmpstrct_UpdateListMember As strct_UpdateListMember In lst_Modules2Update
            If tmpstrct_UpdateListMember.iUSINr = 0 And tmpstrct_UpdateListMember.iModuleNr = 0 Then
                If Path.GetExtension(tmpstrct_UpdateListMember.sFile_PathAndName).ToLower = ".rbf" Then
                    sUpdateListMessage &= "MFU: " & Path.GetFileNameWithoutExtension(tmpstrct_UpdateListMember.sFile_PathAndName) & vbNewLine
                ElseIf Path.GetExtension(tmpstrct_UpdateListMember.sFile_PathAndName).ToLower = ".s19" Then
                    sUpdateListMessage &= "NIOS: " & Path.GetFileNameWithoutExtension(tmpstrct_UpdateListMember.sFile_PathAndName) & vbNewLine
                End If
            Else
                sUpdateListMessage &= "USI: " & tmpstrct_UpdateListMember.iUSINr.ToString & " Mod." & tmpstrct_UpdateListMember.iModuleNr.ToString & " " & Path.GetFileNameWithoutExtension(tmpstrct_UpdateListMember.sFile_PathAndName) & vbNewLine
            End If
        Next
        '-------------------------------------------------------------------------------

        Timer_500ms.Enabled = False
        If ShowMsg(sUpdateListMessage, "", ShowMsgImage.Question, ButtonSet2:=ShowMsgButtons.YesNo, DefaultButton:=ShowMsgDefaultButton.Button2, sButton1Text:="Do you want to proceed?") <> DialogResult.Yes Then
            bReturn = False
        End If
        ' At this point iTimerState is Done, so the restarted timer steps through ReturnToIdle to
        ' Idle and stops. The slave sequence enables it again for its own FSP242 request.
        Timer_500ms.Enabled = True

        Return bReturn
    End Function


    ''' <summary>
    ''' This handler only records values and sets or clears flag bits; the update loops poll those
    ''' fields.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        Dim iTmp_FSPNumber As Integer = e.iFSP
        Dim sTmp_FSPNumAndData As String = e.sData
        Dim iTmp_ImageType As Integer

        If iTmp_FSPNumber = mod_Convert_FSPStringIntoInteger("FSP040_RemoteUpdateStatus") Then
            ' Only the first two characters are kept; the FSP040 polls compare them with "04",
            ' "00" and "01".
            sFW_RemoteUpdateStatus = sTmp_FSPNumAndData.Substring(0, 2)

        ElseIf iTmp_FSPNumber = mod_Convert_FSPStringIntoInteger("FSP045_AlteraRemoteUpdateCmd") Then
            ' Responses of up to 12 characters keep 6 address characters and also set bit 1;
            ' longer ones keep 8. Either way, FSP045 writes later append six more characters to
            ' the address.
            If sTmp_FSPNumAndData.Length <= 12 Then
                ProjectWideVariables.iStatusFlags_FWUpdate = ProjectWideVariables.iStatusFlags_FWUpdate Or 2
                sFSP045_FW_FlashStartAddress = sTmp_FSPNumAndData.Substring(0, 6)
            Else
                sFSP045_FW_FlashStartAddress = sTmp_FSPNumAndData.Substring(0, 8)
            End If

            'Reset FSP045 flag
            '----------------------------------------------------------------------------------------------------------------------------
            'IMPORTANT: very important to set the FS045Flag correctly, other wise some unexpected values and other things will happen.
            '!!! please do not remove in no circumstances this code line  Bit Mask for FSP045, here very importand!!
            ProjectWideVariables.iStatusFlags_FWUpdate = ProjectWideVariables.iStatusFlags_FWUpdate And Not 1
            '----------------------------------------------------------------------------------------------------------------------------

        ElseIf iTmp_FSPNumber = mod_Convert_FSPStringIntoInteger("FSP046_AlteraRemoteUpdateStatus") Then
            ' Character 19 is read as a decimal digit. A response shorter than 20 characters, or a
            ' non-digit at that position, throws out of this handler.
            iTmp_ImageType = Convert.ToInt32(sTmp_FSPNumAndData.Substring(19, 1))

            If iTmp_ImageType = 3 Then
                ProjectWideVariables.iStatusFlags_FWUpdate = ProjectWideVariables.iStatusFlags_FWUpdate Or 8
            End If

            ' Clearing bit 2 ends the wait in FindOutCurrentlyLoadedImageType, so bit 3 has to be
            ' set before this line.
            ProjectWideVariables.iStatusFlags_FWUpdate = ProjectWideVariables.iStatusFlags_FWUpdate And Not 4
        End If
    End Sub


#End Region

#Region "Global routine to check currently edited changed parameters"

    Private Sub Timer_500ms_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_500ms.Tick
        'Check for connection status
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

            'Check for watchdog
            If iSomethingWentWrongCounter_Timer500ms > ciSomethingWrongCounter_MaxTimer500ms Then
                'Abort with timer error. 
                '------------------------------------
                iSomethingWentWrongState_TimerFWUpdateState = iTimerState
                iSomethingWentWrongState_SlaveFW_SW_Update = iSlaveFW_UpdateState
                ' Both states are captured before iTimerState is overwritten, so the
                ' SomethingWentWrong message can name where the chain stalled.
                iTimerState = enum_TimerStates.SomethingWentWrong
            End If
        End If

        Select Case iTimerState
            Case enum_TimerStates.Idle
                ' Idle is the only state that stops the timer. Every chain reaches it through Done
                ' or Aborted and then ReturnToIdle, which costs two extra ticks (1 s).
                Timer_500ms.Enabled = False

                'Reset Watchdog counter (500ms)
                iSomethingWentWrongCounter_Timer500ms = 0

            Case enum_TimerStates.ReturnToIdle
                iTimerState = enum_TimerStates.Idle

            Case enum_TimerStates.ReadMFUFSP242
                'Reset response flags and send request.
                '-------------------------------------------------------------------------
                ProjectWideVariables.bFSP242_CPUStatus_Received = False
                ' The received flag is cleared before the request goes out, so only a response
                ' arriving after this point ends the wait.
                Call mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP242_CPU_Status", String.Empty)

                'Wait for response
                '-------------------------------------------------------------------------
                iTimerState = enum_TimerStates.WaitForMFUFSP242Response

            Case enum_TimerStates.WaitForMFUFSP242Response
                If ProjectWideVariables.bFSP242_CPUStatus_Received Then
                    iTimerState = iTimerNEXTState
                Else
                    ' Only Idle and SomethingWentWrong reset this counter, so counts from an
                    ' earlier wait carry over until the chain passes through Idle.
                    iSomethingWentWrongCounter_Timer500ms += 1
                End If

            Case enum_TimerStates.ProcessMFUFSP242ResponseStartUpdate
                ' The PSU flag comes from the FSP242 response just awaited; the update is only
                ' raised while the converter reports off.
                If ProjectWideVariables.bFSP242_CPUStatus_PSU_IsOn Then
                    'Show a message that the ATU is not off
                    Timer_500ms.Enabled = False
                    ShowMsg("The power converter is switched on, therefore no update can be performed at the moment." & vbCrLf &
                            "Turn off the power converter and start the update process again.",
                            ShowMsgImage.Warning,
                            "PSU is switched ON",
                            "Microsoft Sans Serif", 8)
                    Timer_500ms.Enabled = True
                Else
                    ' The state moves to Done before the update starts, so that later ticks end
                    ' the chain instead of starting the update a second time.
                    iTimerState = enum_TimerStates.Done

                    ' The event is posted, so PerformUpdate runs after this Tick has returned: the
                    ' slave sequence waits (WaitForMFUFSP242Response) for further ticks of this
                    ' timer, and a timer raises no Tick while its own Tick handler runs.
                    Me.BeginInvoke(New MethodInvoker(Sub() RaiseEvent evt_frmFirmwareUpdate_PerformUpdate(Me, EventArgs.Empty)))
                End If
                ' This line is reached on both branches. After a PSU-on warning the chain ends
                ' here too, so the operator must press Update again once the converter is off.
                iTimerState = enum_TimerStates.Done

            Case enum_TimerStates.ProcessMFUFSP242SendEraseSectorsCmd
                ' This is the only link from the timer chain back into the slave sequence.
                ' SlaveFW_Update spins in WaitForMFUFSP242Response until this assignment happens.
                iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.SendEraseSectorsCmd

                iTimerState = enum_TimerStates.Done

            Case enum_TimerStates.SomethingWentWrong
                Timer_500ms.Enabled = False

                ShowMsg("Something went wrong." & vbCrLf &
                        "The update process is therefore aborted." & vbCrLf &
                        "iTimerState: " & System.Enum.GetName(GetType(enum_TimerStates), iSomethingWentWrongState_TimerFWUpdateState) & vbCrLf &
                        "iSlaveFW_SW_UpdateState: " & System.Enum.GetName(GetType(enum_SlaveFW_UpdateStates), iSomethingWentWrongState_SlaveFW_SW_Update),
                        "Something went wrong",
                        ShowMsgImage.Information,
                        sFontName:="Microsoft Sans Serif",
                        iFontSize:=8)

                'Reset Watchdog counter (500ms)
                iSomethingWentWrongCounter_Timer500ms = 0

                iTimerState = enum_TimerStates.Aborted

                ' Setting ErrorOccured ends the loop in SlaveFW_Update, which otherwise keeps
                ' spinning in WaitForMFUFSP242Response.
                iSlaveFW_UpdateState = enum_SlaveFW_UpdateStates.ErrorOccured

                Timer_500ms.Enabled = True

            Case enum_TimerStates.Aborted
                iTimerState = enum_TimerStates.ReturnToIdle

            Case enum_TimerStates.Done
                iTimerState = enum_TimerStates.ReturnToIdle

        End Select
    End Sub


#End Region




End Class
End Namespace
