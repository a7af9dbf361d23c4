' Resets entries of the shared two-dimensional FriendGlobal_strctModuleInfo table and looks up
' values of named controls on a form's tab pages. The reset routines each clear a different part
' of an entry: the Connected and MDS data only, a whole entry, or everything except iAttributes.
' They do this for every entry in the index ranges 0–11 by 0–8, or for one entry the caller names.
' The lookup routines all walk the same path: the form's TabControls, then the TabPage with the
' given name, then a named child control. Each lookup returns the first match it finds, or a fixed
' default when nothing matches. Only the last routine writes to a control instead of reading one.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Security
Imports ACU_Controls
Imports ShowMsg

Namespace Power_Config_Advanced
Partial Module mod_Functions

#Region "Module Functions"
#Region "General"

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_DefinitionDeviceMaxSpeed 
    '---------------------------------------------------------------------------------------------- 
    Friend Function mod_Functions_DefinitionDeviceMaxSpeed(ByVal iValue As Int32) As String

        ' Turns a numeric speed code into a display label. Codes 0 through 7 map to falling rates,
        ' from 25 Mbit down to 115 kBit. For example, 2 yields "16,6 Mbit", which uses a decimal
        ' comma. Each branch sets the result and leaves at once, so exactly one label is returned.
        Select Case iValue

            Case 0
                mod_Functions_DefinitionDeviceMaxSpeed = "25 Mbit"
                Exit Function

            Case 1
                mod_Functions_DefinitionDeviceMaxSpeed = "20 Mbit"
                Exit Function

            Case 2
                mod_Functions_DefinitionDeviceMaxSpeed = "16,6 Mbit"
                Exit Function

            Case 3
                mod_Functions_DefinitionDeviceMaxSpeed = "10 Mbit"
                Exit Function

            Case 4
                mod_Functions_DefinitionDeviceMaxSpeed = "5 Mbit"
                Exit Function

            Case 5
                mod_Functions_DefinitionDeviceMaxSpeed = "2 Mbit"
                Exit Function

            Case 6
                mod_Functions_DefinitionDeviceMaxSpeed = "1 Mbit"
                Exit Function

            Case 7
                mod_Functions_DefinitionDeviceMaxSpeed = "115 kBit"
                Exit Function

            ' Every code outside 0–7, including negative codes, gets the text "undefined" instead
            ' of an exception, so callers can show it directly.
            Case Else
                mod_Functions_DefinitionDeviceMaxSpeed = "undefined"
                Exit Function

        End Select

    End Function

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_ClearModuleInfosForALLModules_ConnectedAndMDS 
    '---------------------------------------------------------------------------------------------- 
    Friend Sub mod_Functions_ClearModuleInfosForALLModules_ConnectedAndMDS()

        ' Loop counters used as the two indices of FriendGlobal_strctModuleInfo: usi is the first
        ' index and sm is the second.
        Dim usi As Int32
        Dim sm As Int32

        ' Visits first indices 0–11 and second indices 0–8, which is 108 entries in all.
        ' RequirementsByConfigFile and MinRequirementsForPCA are left unchanged here, so only the
        ' data describing the connected module is reset.
        For usi = 0 To 11
            For sm = 0 To 8

                ' Connected takes the entry at index 0 of
                ' FriendGlobal_strctAvailableModulesDefinition, the same value the other reset
                ' routines use as their cleared state.
                FriendGlobal_strctModuleInfo(usi, sm).Connected = FriendGlobal_strctAvailableModulesDefinition(0)

                ' Every MDS text field is set to an empty string, one assignment per field. A new
                ' MDS field must also be added to the three other reset routines, or it keeps
                ' stale text after a reset.
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wModuleClass = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wModuleSubClass = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_ISerial = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wVendorID = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_IProductID = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wHWMajorRelease = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wHWMinorRelease = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.sHWDate = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wFWMajorRelease = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wFWMinorRelease = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.sFWDate = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wUSI = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_bDeviceMaxSpeed = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wAttributes = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_IMaxPower = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.sDescription = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_INmbsOfFSPs = ""

                ' The mask clears bits 0, 8, 9 and 10 of iAttributes and keeps all other bits. For
                ' example, &H703 becomes &H2, and &H701 becomes 0. Unlike the full reset,
                ' attribute bits outside those four survive.
                FriendGlobal_strctModuleInfo(usi, sm).iAttributes = FriendGlobal_strctModuleInfo(usi, sm).iAttributes And &HFFFFF8FE

            Next
        Next

    End Sub

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_ClearAllModuleInfosForALLModules 
    '---------------------------------------------------------------------------------------------- 
    Friend Sub mod_Functions_ClearAllModuleInfosForALLModules()

        ' Same counters and ranges as the Connected/MDS reset, but this routine clears every part
        ' of each entry.
        Dim usi As Int32
        Dim sm As Int32

        For usi = 0 To 11
            For sm = 0 To 8

                ' All three definition fields take entry 0 of
                ' FriendGlobal_strctAvailableModulesDefinition, so the config-file requirement and
                ' the minimum requirement are lost as well as the connection data.
                FriendGlobal_strctModuleInfo(usi, sm).RequirementsByConfigFile = FriendGlobal_strctAvailableModulesDefinition(0)
                FriendGlobal_strctModuleInfo(usi, sm).Connected = FriendGlobal_strctAvailableModulesDefinition(0)
                FriendGlobal_strctModuleInfo(usi, sm).MinRequirementsForPCA = FriendGlobal_strctAvailableModulesDefinition(0)

                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wModuleClass = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wModuleSubClass = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_ISerial = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wVendorID = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_IProductID = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wHWMajorRelease = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wHWMinorRelease = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.sHWDate = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wFWMajorRelease = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wFWMinorRelease = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.sFWDate = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wUSI = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_bDeviceMaxSpeed = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_wAttributes = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_IMaxPower = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.sDescription = ""
                FriendGlobal_strctModuleInfo(usi, sm).MDS.s_INmbsOfFSPs = ""

                ' All attribute bits are cleared here. This is the difference from the
                ' Connected/MDS reset, which only masks some bits.
                FriendGlobal_strctModuleInfo(usi, sm).iAttributes = 0

            Next
        Next

    End Sub

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_ClearAllModuleInfosForONEModule 
    '---------------------------------------------------------------------------------------------- 
    Friend Sub mod_Functions_ClearAllModuleInfosForONEModule(ByVal iUSINr As Integer, ByVal iModuleNr As Integer)

        ' Does the same full reset as the all-modules routine, but for one entry. The routine does
        ' not check the indices, so the caller must pass values inside the table's bounds.
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).RequirementsByConfigFile = FriendGlobal_strctAvailableModulesDefinition(0)
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected = FriendGlobal_strctAvailableModulesDefinition(0)
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA = FriendGlobal_strctAvailableModulesDefinition(0)

        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleClass = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleSubClass = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_ISerial = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wVendorID = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_IProductID = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sHWDate = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sFWDate = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wUSI = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_bDeviceMaxSpeed = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wAttributes = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_IMaxPower = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sDescription = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_INmbsOfFSPs = ""

        ' Zeroing iAttributes is the only step the ExceptAttributes variant below leaves out.
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes = 0

    End Sub

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_ClearAllModuleInfosForONEModuleExceptAttributes 
    '---------------------------------------------------------------------------------------------- 
    Friend Sub mod_Functions_ClearAllModuleInfosForONEModuleExceptAttributes(ByVal iUSINr As Integer, ByVal iModuleNr As Integer)

        ' Matches the single-entry full reset step for step, except that iAttributes is never
        ' touched. Use it when attribute flags must survive while the definitions and MDS text are
        ' cleared.
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).RequirementsByConfigFile = FriendGlobal_strctAvailableModulesDefinition(0)
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected = FriendGlobal_strctAvailableModulesDefinition(0)
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA = FriendGlobal_strctAvailableModulesDefinition(0)

        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleClass = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wModuleSubClass = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_ISerial = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wVendorID = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_IProductID = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sHWDate = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sFWDate = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wUSI = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_bDeviceMaxSpeed = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wAttributes = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_IMaxPower = ""
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.sDescription = ""
        ' This is the last MDS field cleared. iAttributes keeps whatever value it had before the
        ' call.
        FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_INmbsOfFSPs = ""

    End Sub

#End Region

#Region "access TextBox"

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_FindTextBoxAndReturnItsValue 
    '---------------------------------------------------------------------------------------------- 
    Friend Function mod_Functions_FindTextBoxAndReturnItsValue(ByVal frmActiveForm As System.Windows.Forms.Form, ByVal sTabPageName As String, ByVal _sTextBoxName As String) As String

        Dim Tab As TabControl
        Dim tabPage As TabPage
        Dim ucTextBox As TextBox
        Dim uc As UserControl

        ' Searches only TabControls that sit directly in the form's Controls collection. A
        ' TabControl nested inside a panel or another container is not found.
        For Each Tab In frmActiveForm.Controls.OfType(Of TabControl)()
            For Each tabPage In Tab.Controls.OfType(Of TabPage)()
                ' Page names are compared for equality. If several TabControls hold a page with
                ' the same name, every one of them is searched, in Controls order.
                If (tabPage.Name = sTabPageName) Then
                    ' On the page named "TabPSUData", text boxes are looked for inside each
                    ' uc_MFUPSUData user control on the page, not among the page's own children.
                    ' Any other page is searched only at its top level.
                    If (tabPage.Name = "TabPSUData") Then
                        For Each uc In tabPage.Controls.OfType(Of UserControl)()
                            ' Only controls that OfType(Of UserControl) yields and that are
                            ' uc_MFUPSUData instances are searched. Other user controls on the
                            ' page are skipped.
                            If TypeOf (uc) Is uc_MFUPSUData Then
                                For Each ucTextBox In uc.Controls.OfType(Of TextBox)()
                                    If (ucTextBox.Name = _sTextBoxName) Then
                                        Return (ucTextBox.Text)
                                    End If
                                Next
                            End If
                        Next
                    Else
                        ' Only text boxes placed directly on the page are checked. Text boxes
                        ' inside group boxes or panels on the page are not found.
                        For Each ucTextBox In tabPage.Controls.OfType(Of TextBox)()
                            If (ucTextBox.Name = _sTextBoxName) Then
                                Return (ucTextBox.Text)
                            End If
                        Next
                    End If
                End If
            Next
        Next

        ' An empty string is returned when no page or box matches. A text box that is found but
        ' holds no text gives the same result, so callers cannot tell the two cases apart.
        Return (String.Empty)

    End Function

#End Region

#Region "access ComboBox"

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_FindComboBoxAndReturnItsIndex 
    '---------------------------------------------------------------------------------------------- 
    Friend Function mod_Functions_FindComboBoxAndReturnItsIndex(ByVal frmActiveForm As System.Windows.Forms.Form, ByVal sTabPageName As String, ByVal sComboBoxName As String) As Integer

        ' -1 is returned when nothing matches. A combo box that is found but has no selection also
        ' reports SelectedIndex -1, so both cases look the same to the caller.
        mod_Functions_FindComboBoxAndReturnItsIndex = -1

        Dim Tab As TabControl
        Dim tabPage As TabPage
        Dim uc As UserControl
        Dim ucComboBox As ComboBox

        ' Follows the same search path as the text-box lookup, including the special case for the
        ' "TabPSUData" page.
        For Each Tab In frmActiveForm.Controls.OfType(Of TabControl)()
            For Each tabPage In Tab.Controls.OfType(Of TabPage)()
                If (tabPage.Name = sTabPageName) Then
                    If (tabPage.Name = "TabPSUData") Then
                        For Each uc In tabPage.Controls.OfType(Of UserControl)()
                            If TypeOf (uc) Is uc_MFUPSUData Then
                                For Each ucComboBox In uc.Controls.OfType(Of ComboBox)()
                                    If (ucComboBox.Name = sComboBoxName) Then
                                        ' The first combo box with a matching name wins, and its
                                        ' current SelectedIndex is returned.
                                        Return (ucComboBox.SelectedIndex)
                                    End If
                                Next
                            End If
                        Next
                    Else
                        For Each ucComboBox In tabPage.Controls.OfType(Of ComboBox)()
                            If (ucComboBox.Name = sComboBoxName) Then
                                Return (ucComboBox.SelectedIndex)
                            End If
                        Next
                    End If
                End If
            Next
        Next

    End Function

#End Region

#Region "access DifferenceMultiplierControl"

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_FindDifferenceMultiplierControlComboBoxAndReturnItsSelectedValue 
    '---------------------------------------------------------------------------------------------- 
    Friend Function mod_Functions_FindDifferenceMultiplierControlComboBoxAndReturnItsSelectedValue(ByVal frmActiveForm As System.Windows.Forms.Form, ByVal sTabPageName As String, ByVal sControlName As String) As Integer

        ' -1 is the result when no matching page or control is found.
        mod_Functions_FindDifferenceMultiplierControlComboBoxAndReturnItsSelectedValue = -1

        Dim Tab As TabControl
        Dim tabPage As TabPage
        Dim uc As DifferenceMultiplierControl

        For Each Tab In frmActiveForm.Controls.OfType(Of TabControl)()
            For Each tabPage In Tab.Controls.OfType(Of TabPage)()
                If (tabPage.Name = sTabPageName) Then
                    ' Unlike the other lookups, this one has no "TabPSUData" case. Only
                    ' DifferenceMultiplierControl instances placed directly on the page are
                    ' searched, so one inside uc_MFUPSUData is never found.
                    For Each uc In tabPage.Controls.OfType(Of DifferenceMultiplierControl)()
                        If (uc.Name = sControlName) Then
                            ' Returns the control's piMultiplierSelectedValue property rather than
                            ' a value read from an inner combo box.
                            Return (uc.piMultiplierSelectedValue)
                        End If
                    Next
                End If
            Next
        Next

    End Function

#End Region

#Region "access MuxControl"

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_FindMuxControlComboBoxAndReturnItsSelectedItem 
    '---------------------------------------------------------------------------------------------- 
    Friend Function mod_Functions_FindMuxControlComboBoxAndReturnItsSelectedItem(ByVal frmActiveForm As System.Windows.Forms.Form, ByVal sTabPageName As String, ByVal sControlName As String) As String

        ' "- - -" is the text returned when no page or MuxControl matches.
        mod_Functions_FindMuxControlComboBoxAndReturnItsSelectedItem = "- - -"

        Dim Tab As TabControl
        Dim tabPage As TabPage
        Dim ucComboBox As MuxControl
        Dim uc As UserControl

        For Each Tab In frmActiveForm.Controls.OfType(Of TabControl)()
            For Each tabPage In Tab.Controls.OfType(Of TabPage)()
                If (tabPage.Name = sTabPageName) Then
                    ' The "TabPSUData" page is handled as in the text-box lookup: MuxControls are
                    ' looked for inside its uc_MFUPSUData user controls.
                    If (tabPage.Name = "TabPSUData") Then
                        For Each uc In tabPage.Controls.OfType(Of UserControl)()
                            If TypeOf (uc) Is uc_MFUPSUData Then
                                For Each ucComboBox In uc.Controls.OfType(Of MuxControl)()
                                    If (ucComboBox.Name = sControlName) Then
                                        ' Returns the psMuxSelectedItem property of the first
                                        ' MuxControl whose name matches.
                                        Return (ucComboBox.psMuxSelectedItem)
                                    End If
                                Next
                            End If
                        Next
                    Else
                        For Each ucComboBox In tabPage.Controls.OfType(Of MuxControl)()
                            If (ucComboBox.Name = sControlName) Then
                                Return (ucComboBox.psMuxSelectedItem)
                            End If
                        Next
                    End If
                End If
            Next
        Next

    End Function

#End Region

#Region "access CheckBox"

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_FindCheckBoxAndReturnItsStatus 
    '---------------------------------------------------------------------------------------------- 
    Friend Function mod_Functions_FindCheckBoxAndReturnItsStatus(ByVal frmActiveForm As System.Windows.Forms.Form, ByVal sTabPageName As String, ByVal sCheckBoxName As String) As Boolean

        ' The default of False cannot be told apart from a found check box that is unchecked. A
        ' missing control therefore reads as unchecked.
        mod_Functions_FindCheckBoxAndReturnItsStatus = False

        Dim Tab As TabControl
        Dim tabPage As TabPage
        Dim ucCheckBox As CheckBox
        Dim uc As UserControl

        For Each Tab In frmActiveForm.Controls.OfType(Of TabControl)()
            For Each tabPage In Tab.Controls.OfType(Of TabPage)()
                If (tabPage.Name = sTabPageName) Then
                    ' Check boxes on the "TabPSUData" page are looked for inside its uc_MFUPSUData
                    ' user controls, and on other pages only among the page's direct children.
                    If (tabPage.Name = "TabPSUData") Then
                        For Each uc In tabPage.Controls.OfType(Of UserControl)()
                            If TypeOf (uc) Is uc_MFUPSUData Then
                                For Each ucCheckBox In uc.Controls.OfType(Of CheckBox)()
                                    If (ucCheckBox.Name = sCheckBoxName) Then
                                        Return (ucCheckBox.Checked)
                                    End If
                                Next
                            End If
                        Next
                    Else
                        For Each ucCheckBox In tabPage.Controls.OfType(Of CheckBox)()
                            If (ucCheckBox.Name = sCheckBoxName) Then
                                Return (ucCheckBox.Checked)
                            End If
                        Next
                    End If
                End If
            Next
        Next

    End Function

#End Region

#Region "Access Usercontrol"

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_FindUserControlComboBoxAndReturnItsItem 
    '---------------------------------------------------------------------------------------------- 
    Friend Function mod_Functions_FindUserControlComboBoxAndReturnItsItem(ByVal frmActiveForm As System.Windows.Forms.Form, ByVal sTabPageName As String, ByVal sUserControlName_ucMFUPSUData As String, ByVal sComboBoxName As String) As Object

        ' When nothing matches, the Object result is -1 held as a boxed Integer. Callers must test
        ' for that value before treating the result as a list item.
        mod_Functions_FindUserControlComboBoxAndReturnItsItem = -1

        Dim Tab As TabControl
        Dim tabPage As TabPage
        Dim uc As uc_MFUPSUData
        Dim ucComboBox As ComboBox

        For Each Tab In frmActiveForm.Controls.OfType(Of TabControl)()
            For Each tabPage In Tab.Controls.OfType(Of TabPage)()
                If (tabPage.Name = sTabPageName) Then
                    ' The caller names the exact uc_MFUPSUData instance to search, so the page
                    ' name is never treated as a special case here. Only user controls placed
                    ' directly on the page are checked.
                    For Each uc In tabPage.Controls.OfType(Of uc_MFUPSUData)()
                        If (uc.Name = sUserControlName_ucMFUPSUData) Then
                            For Each ucComboBox In uc.Controls.OfType(Of ComboBox)()
                                If (ucComboBox.Name = sComboBoxName) Then
                                    ' Returns the selected item itself, not its index. If the
                                    ' combo box is found but nothing is selected, the result is
                                    ' Nothing rather than -1.
                                    Return (ucComboBox.SelectedItem)
                                End If
                            Next
                        End If
                    Next
                End If
            Next
        Next

    End Function

    '++---------------------------------------------------------------------------------------------- 
    ' Function Name        : mod_Functions_FindUserControlTextBoxAndSetItsTextProperty 
    '---------------------------------------------------------------------------------------------- 
    Friend Function mod_Functions_FindUserControlTextBoxAndSetItsTextProperty(ByVal frmActiveForm As System.Windows.Forms.Form, ByVal sTabPageName As String, ByVal sUserControlName_ucMFURemoteControl As String, ByVal _sTextBoxName As String, ByVal sTextBoxText As String) As Boolean

        ' Returns False when no page, user control or text box matches. In that case nothing on
        ' the form is changed.
        mod_Functions_FindUserControlTextBoxAndSetItsTextProperty = False

        Dim Tab As TabControl
        Dim tabPage As TabPage
        Dim uc As uc_MFURemoteControl
        Dim ucTextBox As TextBox

        For Each Tab In frmActiveForm.Controls.OfType(Of TabControl)()
            For Each tabPage In Tab.Controls.OfType(Of TabPage)()
                If (tabPage.Name = sTabPageName) Then
                    ' Only uc_MFURemoteControl instances placed directly on the named page are
                    ' searched. The one whose Name equals the given name is used.
                    For Each uc In tabPage.Controls.OfType(Of uc_MFURemoteControl)()
                        If (uc.Name = sUserControlName_ucMFURemoteControl) Then
                            For Each ucTextBox In uc.Controls.OfType(Of TextBox)()
                                If (ucTextBox.Name = _sTextBoxName) Then
                                    ' Sets the text of the first matching text box only, then
                                    ' returns True right away. Any other boxes with the same name
                                    ' are left unchanged.
                                    ucTextBox.Text = sTextBoxText
                                    Return (True)
                                End If
                            Next
                        End If
                    Next
                End If
            Next
        Next

    End Function

#End Region
#End Region

End Module
End Namespace
