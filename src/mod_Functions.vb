Imports ACU_Controls.MyConst

Namespace Power_Config_Advanced
Partial Module mod_Functions

#Region "DLL Imports Win32"

    'Load and release dlls
    Friend Declare Function LoadLibrary Lib "kernel32" Alias "LoadLibraryA" (ByVal lpLibFileName As String) As Long
    Friend Declare Function FreeLibrary Lib "kernel32" (ByVal hLibModule As Long) As Long
    'Find the address of their functions
    Friend Declare Function GetProcAddress Lib "kernel32" (ByVal hModule As Long, ByVal lpProcName As String) As Long

#End Region

#Region "Events"

    Friend Event evt_modFunctions_To_frmMain_FillToolStripForModuleDirectAccessWithButtons As evt_modFunctions_To_frmMain_FillToolStripForModuleDirectAccessWithButtonsEventHandler
    Friend Event evt_modFunctions_To_frmMain_mnuToolsAcceptanceTest_Click As evt_modFunctions_To_frmMain_mnuToolsAcceptanceTest_ClickEventHandler

#End Region

#Region "Little helpers, frequently used"

    Public Function mod_Functions_StringRight(ByVal sString As String, ByVal iLength As Integer) As String

        ' Throws if iLength is negative or longer than sString. Zero returns an empty string.
        ' Example: "ABCDEF" with 2 gives "EF".
        mod_Functions_StringRight = sString.Substring(sString.Length - iLength)

    End Function

    ' Short names, as the decoders and forms of the older module versions call these functions
    Friend Function CheckSmallerZero(ByVal Value As Integer) As Integer
        Return mod_Functions_CheckSmallerZero(Value)
    End Function

    Friend Function CheckValueSetColor(ByVal dValue As Double, ByVal dMaxValue As Double, ByVal dMinValue As Double, _
                                       ByVal ColorValueOutOfBoundary As Color, ByVal ColorValueInsideBoundary As Color) As Color
        Return mod_Functions_CheckValueSetColor(dValue, dMaxValue, dMinValue, ColorValueOutOfBoundary, ColorValueInsideBoundary)
    End Function

    Friend Function ChooseColorDependantOnBooleanValue(ByVal bValue As Boolean, ByVal ColorValueTrue As Color, ByVal ColorValueFalse As Color) As Color
        Return mod_Functions_ChooseColorDependantOnBooleanValue(bValue, ColorValueTrue, ColorValueFalse)
    End Function

    Friend Function CheckIfSpecificBitIsSet(ByVal ulNumValue As ULong, ByVal bBitPosition As Integer) As Boolean
        Return mod_Functions_CheckIfSpecificBitIsSet(ulNumValue, bBitPosition)
    End Function

    Friend Function CheckIfSpecificBitIsSet(ByVal uiNumValue As UInteger, ByVal bBitPosition As Integer) As Boolean
        Return mod_Functions_CheckIfSpecificBitIsSet(uiNumValue, bBitPosition)
    End Function

    Friend Function GenerateBitValue(ByVal sBitPosition As Integer, ByVal bBitValue As Boolean) As Long
        Return mod_Functions_GenerateBitValue(sBitPosition, bBitValue)
    End Function

    Friend Function FormSelect(ByVal iUSINr As Integer, ByVal iModuleNr As Integer) As Form
        Return mod_Functions_FormSelect(iUSINr, iModuleNr)
    End Function


   
#End Region

#Region "mod_Functions Data Logger"

    Friend Sub mod_Functions_InitDataLoggerArray()

        ' Only slots 1 to 20 are reset, so any slot 0 keeps its old content.
        For i As Integer = 1 To 20
            'Reset generic array
            FriendGlobal_strctDataLogger(i).bDLChannelInUse = False
            FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm = String.Empty
            FriendGlobal_strctDataLogger(i).dDLCurrentChannelValue = 0
            FriendGlobal_strctDataLogger(i).sDLCurrentChannelName = String.Empty
            FriendGlobal_strctDataLogger(i).sDLChannelUnit = String.Empty
            FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm = String.Empty
        Next i

    End Sub


#End Region

#Region "Dll handle"

    Friend Function IsDLLAvailable(ByVal sFile As String) As enum_DLLType

        ' Only the Windows system directory is checked, so a DLL found beside the application or
        ' on the PATH still reports NoDLL.
        If System.IO.File.Exists(System.Environment.SystemDirectory & "\" & sFile) Then
            'Standard DLL
            Return enum_DLLType.StandardDLL
        Else
            'Dll not found!!!
            Return enum_DLLType.NoDLL
        End If

    End Function

#End Region

#Region "mod_Functions Module Migration"

    Friend Function mod_Functions_MigrateModule(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, _
                                                ByVal frmProgressBar As frm_ProgressBar, _
                                                ByRef sReturnMsg As String) As Boolean
        Dim bReturnValue As Boolean
        Dim ctlControl As Control
        Dim sHelp As String = ""
        Dim tabMaster As New Form
        Dim tabSlave As New Form
        Dim controlHost As Control
        Dim controlDescendant As Control

        bReturnValue = True

        tabSlave = mod_Functions_FormSelect(iUSINr, iModuleNr)

        ' The form returned for 99, 99 is the master template, and it serves as the source of the
        ' SPI channel boxes.
        tabMaster = mod_Functions_FormSelect(99, 99)

        'Reset progress bar val
        frmProgressBar.psElementNameOrText = "Migrating module elements..."

        'SPI CH 
        'Fill list with all SPI channnel comboboxes (variants of active AES module) out of master
        Dim ModuleListWhichMustBeTreatedSeperately As New List(Of myControlDescription)
        'Fill list with all standard controls
        Dim ModuleListWhichMustBeTreatedNormally As New List(Of myControlDescription)

        ' Only direct children of each tab page are collected, so controls inside nested
        ' containers are not migrated.
        For Each ctlControl In tabMaster.Controls
            If TypeOf (ctlControl) Is TabControl Then
                For Each controlHost In ctlControl.Controls 'tab
                    For Each controlDescendant In controlHost.Controls
                        'Only treat control wanted by this migration process
                        If Not TypeOf (controlDescendant) Is Label And Not _
                           TypeOf (controlDescendant) Is PictureBox And Not _
                           TypeOf (controlDescendant) Is Button Then
                            If controlDescendant.Name.Contains("cbo_SelectConnectedModule_SPI_CH") Or
                               controlDescendant.Name.Contains("cbo_ModuleVersion_SPI_CH") Then
                                'Copy values
                                ModuleListWhichMustBeTreatedSeperately.Add(New myControlDescription(controlDescendant.Name, controlDescendant, controlHost.Name, tabMaster))
                            End If
                        End If
                    Next
                Next
            End If
        Next

        ' OrderBy on a Boolean puts False first, so SelectConnectedModule boxes are migrated
        ' before ModuleVersion boxes. Example: [ModuleVersion_SPI_CH1,
        ' SelectConnectedModule_SPI_CH1] becomes [SelectConnectedModule_SPI_CH1,
        ' ModuleVersion_SPI_CH1].
        If ModuleListWhichMustBeTreatedSeperately.Count > 0 Then
            'We have elements inside
            'Fix order
            ModuleListWhichMustBeTreatedSeperately = ModuleListWhichMustBeTreatedSeperately.OrderBy(Function(s) s.sControlName.Contains("cbo_ModuleVersion_SPI_CH")) _
                                                                                           .ThenBy(Function(s) s.sControlName.Contains("cbo_SelectConnectedModule_SPI_CH")).ToList
            'Migrate the module
            bReturnValue = mod_Functions_PerformTheActualModuleMigration(ModuleListWhichMustBeTreatedSeperately, tabMaster, tabSlave, frmProgressBar, sReturnMsg)
        End If


        ' Unlike the SPI pass, this list is built from the slave form's own controls and records
        ' tabSlave as their form.
        For Each ctlControl In tabSlave.Controls
            If TypeOf (ctlControl) Is TabControl Then
                For Each controlHost In ctlControl.Controls 'tab
                    For Each controlDescendant In controlHost.Controls
                        'Only treat control wanted by this migration process
                        If Not TypeOf (controlDescendant) Is Label And Not _
                           TypeOf (controlDescendant) Is PictureBox And Not _
                           TypeOf (controlDescendant) Is Button Then
                            If Not controlDescendant.Name.Contains("cbo_SelectConnectedModule_SPI_CH") And
                               Not controlDescendant.Name.Contains("cbo_ModuleVersion_SPI_CH") Then
                                'Copy values
                                ModuleListWhichMustBeTreatedNormally.Add(New myControlDescription(controlDescendant.Name, controlDescendant, controlHost.Name, tabSlave))
                            End If
                        End If
                    Next
                Next
            End If
        Next
        ' The returned value combines this call with the SPI pass result, and
        ' this call still runs when the SPI list is empty.
        bReturnValue = mod_Functions_PerformTheActualModuleMigration(ModuleListWhichMustBeTreatedNormally, tabMaster, tabSlave, frmProgressBar, sReturnMsg) And bReturnValue

        Return bReturnValue
    End Function

    ''' <summary>
    ''' Copies the content of every control in lstControls from the old form (tabMaster, slot 99/99)
    ''' into the control of the same name in the new form (tabSlave). A control found in one form only
    ''' is reported in sReturnMsg (by mod_Functions_SearchInsideActiveFormForControl), as are combo box
    ''' entries that had to move or could not be taken over.
    ''' Returns False if one of the forms is missing or the user closed the progress bar.
    ''' </summary>
    Private Function mod_Functions_PerformTheActualModuleMigration(ByVal lstControls As List(Of myControlDescription), _
                                                                   ByVal tabMaster As Form, _
                                                                   ByVal tabSlave As Form, _
                                                                   ByVal frmProgressBar As frm_ProgressBar, _
                                                                   ByRef sReturnMsg As String) As Boolean
        Dim ctlOld As Control
        Dim ctlNew As Control
        Dim sTabPage As String
        Dim sWarnings As String = String.Empty
        Dim bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox As Boolean = False
        Dim iIndex As Integer = 0

        If tabMaster Is Nothing Or tabSlave Is Nothing Then Return False

        frmProgressBar.piMaxValue = lstControls.Count
        For Each ctlDescription As myControlDescription In lstControls
            ' The progress bar is disposed when the user closed it: stop migrating
            If frmProgressBar.IsDisposed Then Return False

            iIndex += 1
            frmProgressBar.piCurrentValue = iIndex
            sTabPage = ctlDescription.sTabPageName

            ' The description holds the control of one form; its counterpart is searched by name in the other one
            If ctlDescription.frmForm Is tabMaster Then
                ctlOld = ctlDescription.ctlControl
                ctlNew = mod_Functions_SearchInsideActiveFormForControl("", ctlDescription.sControlName, "", tabSlave, sReturnMsg, sTabPage)
            Else
                ctlNew = ctlDescription.ctlControl
                ctlOld = mod_Functions_SearchInsideActiveFormForControl("", ctlDescription.sControlName, "", tabMaster, sReturnMsg, sTabPage)
            End If

            If ctlOld IsNot Nothing And ctlNew IsNot Nothing Then
                mod_Functions_MigrateControlContent(ctlOld, ctlNew, tabMaster, tabSlave, sTabPage, sWarnings, bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox)
            End If
        Next

        sReturnMsg &= sWarnings
        Return True
    End Function

    ''' <summary>
    ''' Copies the content of one control of the old form into the control of the new form: text,
    ''' check state, selected entry, value. Container controls (user controls, group boxes, panels)
    ''' hand on to their child controls of the same name.
    ''' </summary>
    Private Sub mod_Functions_MigrateControlContent(ByVal ctlOld As Control, ByVal ctlNew As Control, _
                                                    ByVal tabMaster As Form, ByVal tabSlave As Form, _
                                                    ByVal sTabPage As String, ByRef sWarnings As String, _
                                                    ByRef bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox As Boolean)
        Try
            If TypeOf ctlOld Is ComboBox And TypeOf ctlNew Is ComboBox Then
                Dim cboOld As ComboBox = DirectCast(ctlOld, ComboBox)
                Dim cboNew As ComboBox = DirectCast(ctlNew, ComboBox)
                If cboOld.Items.Count > 0 And cboNew.Items.Count > 0 And cboOld.SelectedIndex >= 0 Then
                    cboNew.SelectedIndex = mod_Functions_MigrateMuxControlComboBoxItemsAndChangeIndexIfNeeded(cboOld.Items, cboOld.SelectedIndex, cboNew.Items, cboNew.Name, sWarnings, _
                                                                                                                bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox, _
                                                                                                                tabMaster.Name, tabSlave.Name, cboOld.Name, cboNew.Name, sTabPage)
                ElseIf cboOld.DropDownStyle <> ComboBoxStyle.DropDownList Then
                    cboNew.Text = cboOld.Text
                End If
            ElseIf TypeOf ctlOld Is CheckBox And TypeOf ctlNew Is CheckBox Then
                DirectCast(ctlNew, CheckBox).Checked = DirectCast(ctlOld, CheckBox).Checked
            ElseIf TypeOf ctlOld Is RadioButton And TypeOf ctlNew Is RadioButton Then
                DirectCast(ctlNew, RadioButton).Checked = DirectCast(ctlOld, RadioButton).Checked
            ElseIf TypeOf ctlOld Is NumericUpDown And TypeOf ctlNew Is NumericUpDown Then
                DirectCast(ctlNew, NumericUpDown).Value = Math.Min(Math.Max(DirectCast(ctlOld, NumericUpDown).Value, DirectCast(ctlNew, NumericUpDown).Minimum), DirectCast(ctlNew, NumericUpDown).Maximum)
            ElseIf TypeOf ctlOld Is TrackBar And TypeOf ctlNew Is TrackBar Then
                DirectCast(ctlNew, TrackBar).Value = Math.Min(Math.Max(DirectCast(ctlOld, TrackBar).Value, DirectCast(ctlNew, TrackBar).Minimum), DirectCast(ctlNew, TrackBar).Maximum)
            ElseIf TypeOf ctlOld Is TextBoxBase And TypeOf ctlNew Is TextBoxBase Then
                ctlNew.Text = ctlOld.Text
            ElseIf ctlOld.HasChildren And ctlNew.HasChildren Then
                ' User controls, group boxes and panels: migrate the child controls that have the same name
                For Each ctlOldChild As Control In ctlOld.Controls
                    If Not TypeOf ctlOldChild Is Label And Not TypeOf ctlOldChild Is Button And ctlOldChild.Name <> String.Empty Then
                        If ctlNew.Controls.ContainsKey(ctlOldChild.Name) Then
                            mod_Functions_MigrateControlContent(ctlOldChild, ctlNew.Controls(ctlOldChild.Name), tabMaster, tabSlave, sTabPage, sWarnings, bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            sWarnings &= "WARNING: The control {" & ctlOld.Name & "} on TabPage {" & sTabPage & "} could not be migrated: " & ex.Message & vbNewLine & "---------------" & vbNewLine & vbNewLine
        End Try
    End Sub

#End Region

End Module
End Namespace
