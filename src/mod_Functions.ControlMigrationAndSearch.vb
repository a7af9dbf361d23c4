Option Explicit On
Option Compare Binary
Option Strict On

Imports System.Math
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Runtime.CompilerServices

Namespace Power_Config_Advanced
Partial Module mod_Functions

#Region "Special Handling of ComboBox_Change- Methods"
    'THIS ENTIRE REGION IS FOR SPECIAL WORKAROUND, 
    'FOR SITUATIONS WHEN THE DEFAULT VALUE CHANGES
    'WITHIN a NEW revision of a FORM {frm_ADCs_UserControl}!

    Private Function mod_Functions_MigrateMuxControlComboBoxItemsAndChangeIndexIfNeeded(ByVal cboObjColl_OLDControl As Windows.Forms.ComboBox.ObjectCollection,
                                                                                        ByVal iIndex_OLDControl As Integer,
                                                                                        ByVal cboObjColl_NEWControl As Windows.Forms.ComboBox.ObjectCollection,
                                                                                        ByVal sPropertyName As String,
                                                                                        ByRef sWarnings As String,
                                                                                        ByRef bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox As Boolean,
                                                                                        ByVal sOLDFormName As String,
                                                                                        ByVal sNEWFormName As String,
                                                                                        ByVal sOLDControlName As String,
                                                                                        ByVal sNEWControlName As String,
                                                                                        ByVal sControlTabPageName As String) As Integer

        ' Returns the index in the new ComboBox whose text equals the selected old entry. Every
        ' moved or lost entry is appended to sWarnings and may also be shown in a dialog.
        Dim iNEWControlIndex As Integer
        Dim bMoreOLDControlItemsThanNewControl As Boolean = False
        Dim bFewerOLDControlItemsThanNewControl As Boolean = False
        Dim bProblemOccured As Boolean = False

        Dim USI_No As String
        Dim Module_No As String

        Dim sOLDFormNameBeforeUSI2_Module As String
        Dim sNEWFormNameBeforeUSI2_Module As String
        ' The form name must contain a "-" with at least one character before it. The character
        ' just before the first dash is cut off as well, so "ADCs USI[2] - Module[1]" gives "ADCs
        ' USI[2]".
        sOLDFormNameBeforeUSI2_Module = sOLDFormName.Substring(0, sOLDFormName.IndexOf("-") - 1)                          'e.g "ADCs USI[2]-Module[1]"
        sNEWFormNameBeforeUSI2_Module = sNEWFormName.Substring(0, sNEWFormName.IndexOf("-") - 1)                          'e.g "ADCs USI[2]-Module[1]"
        ' 8 and 11 are the lengths of "USI No.:" and "Module No.:". The two characters after each
        ' marker are kept as text, e.g. "USI No.:02" gives "02".
        USI_No = sNEWFormName.Substring(sNEWFormName.IndexOf("USI No.:") + 8, 2)
        Module_No = sNEWFormName.Substring(sNEWFormName.IndexOf("Module No.:") + 11, 2)

        ' Both collections are copied into String arrays, so every item must be a String. Any
        ' other item type fails at run time with an array type mismatch. An empty collection gives
        ' an empty array.
        Dim aOLDControl_CBO_StringCollection(cboObjColl_OLDControl.Count - 1) As String
        Dim aNEWControl_CBO_StringCollection(cboObjColl_NEWControl.Count - 1) As String

        cboObjColl_OLDControl.CopyTo(aOLDControl_CBO_StringCollection, 0)
        cboObjColl_NEWControl.CopyTo(aNEWControl_CBO_StringCollection, 0)

        Dim sPossibleItems As String = String.Empty
        'Build a string contaning all the possible newControl items, for the case, 
        'when OLDControl index should be out of boundaries with the new control!
        For iNEWLoop As Integer = 0 To cboObjColl_NEWControl.Count - 1
            sPossibleItems &= "- " & aNEWControl_CBO_StringCollection(iNEWLoop) & vbNewLine
        Next

        'Sanity Flat-line Check for Index out of boundaries:
        If iIndex_OLDControl < 0 Then
            ' Only the lower bound is clamped, e.g. -1 becomes 0. The index must still be below
            ' the old item count, or ElementAt throws.
            iIndex_OLDControl = 0 'FlatLining
        End If

        'OLDControl
        Dim sCntrlOLDIndexElement As String = aOLDControl_CBO_StringCollection.ElementAt(iIndex_OLDControl)
        'NEWControl
        Dim sNEWControlElement As String = String.Empty

        'Figure out on which position (index) the OLDControl items is located within the NEWControl.

        If cboObjColl_OLDControl.Count = cboObjColl_NEWControl.Count Then
            'Update all
        ElseIf cboObjColl_OLDControl.Count > cboObjColl_NEWControl.Count Then
            bMoreOLDControlItemsThanNewControl = True
            ' The old index lies beyond the end of the new list, so comparing at that index would
            ' throw. Go straight to the search by text.
            If iIndex_OLDControl > cboObjColl_NEWControl.Count - 1 Then
                GoTo FindClosestMatchingItemInNEWControl 'as the old index is out of boundaries, most probably only the first couses of old elements in newControl so far
            End If
        ElseIf cboObjColl_OLDControl.Count < cboObjColl_NEWControl.Count Then
            bFewerOLDControlItemsThanNewControl = True
        End If

        ' The index always fits the new list here. With equal or fewer old items it is below the
        ' old count and therefore below the new count, and with more old items the range was
        ' checked above.
        sNEWControlElement = aNEWControl_CBO_StringCollection.ElementAt(iIndex_OLDControl)

qCheck1:

        'In case of having in OLD "one item less" or "one item more" than in NEW control, the Index of the element will be actually wrong!
        If sNEWControlElement = sCntrlOLDIndexElement Then
            'The ComboBox's Text of OLDControl and NEWControl's substitute direct at Index in case of match match is ok:
            iNEWControlIndex = iIndex_OLDControl 'This in many cases will be ok, if the OLD form has exact some or less elements than the new.
            ' A match at the same position returns without any note, dialog or entry in sWarnings.
            Return iNEWControlIndex
        End If

FindClosestMatchingItemInNEWControl:
        'Control is not yet found

qCheck2:
        'Now check each item to see if there is a match anywhere - if yes, remember the item it's INDEX, because we will actually need that INDEX!
        For iSearchIndex As Integer = 0 To cboObjColl_NEWControl.Count - 1
            ' Option Compare Binary makes this an exact, case-sensitive text match. If the new
            ' list holds the same text twice, the first occurrence wins.
            If aNEWControl_CBO_StringCollection.ElementAt(iSearchIndex) = sCntrlOLDIndexElement Then
                iNEWControlIndex = iSearchIndex
                Dim sWarningMsg As String = String.Empty

                ' With equal counts a same-position match has already returned above. Reaching
                ' this case means the entry moved within a list of unchanged length.
                If bMoreOLDControlItemsThanNewControl = False And bFewerOLDControlItemsThanNewControl = False Then
                    sWarningMsg = "NOTE: There was a problem while migrating the following control:" & vbNewLine _
                            & "The ComboBox {" & sPropertyName & "}" & vbNewLine _
                            & "within the control {" & sOLDControlName & "}" & vbNewLine _
                            & "on TabPage {" & sControlTabPageName & "}" & vbNewLine _
                            & "of the old form {" & sOLDFormNameBeforeUSI2_Module & "}" & vbNewLine _
                            & "correlated to Module {" & Module_No & "} connected to USI {" & USI_No & "}" & vbNewLine _
                            & "has the Item {" & cboObjColl_OLDControl(iIndex_OLDControl).ToString() & "} with Index {" & iIndex_OLDControl & "} selected." & vbNewLine _
                            & "Although in the OLD form this control has the SAME number of entries than in the NEW {" & sNEWFormNameBeforeUSI2_Module & "}," & vbNewLine _
                            & "its Index of the same entry has moved from {" & iIndex_OLDControl & "} to {" & iSearchIndex & "}." & vbNewLine _
                            & "The index of this Item was adapted automatically to the new Item position."

                Else
                    sWarningMsg = "NOTE: There was a problem while migrating the following control:" & vbNewLine _
                            & "The ComboBox {" & sPropertyName & "}" & vbNewLine _
                            & "within the control {" & sOLDControlName & "}" & vbNewLine _
                            & "on TabPage {" & sControlTabPageName & "}" & vbNewLine _
                            & "of the old form {" & sOLDFormNameBeforeUSI2_Module & "}" & vbNewLine _
                            & "correlated to Module {" & Module_No & "} connected to USI {" & USI_No & "}" & vbNewLine _
                            & "has the Item {" & cboObjColl_OLDControl(iIndex_OLDControl).ToString() & "} with Index {" & iIndex_OLDControl & "} selected."

                    If bMoreOLDControlItemsThanNewControl = True Then
                        'one less item in the new control
                        sWarningMsg &= vbNewLine & "Because in the OLD form this control has MORE entries than in the NEW {" & sNEWFormNameBeforeUSI2_Module & "}," & vbNewLine _
                            & "its Index of the same entry has moved from {" & iIndex_OLDControl & "} to {" & iSearchIndex & "}." & vbNewLine _
                            & "The Index of this Item was adapted automatically to the new Item position."

                    ElseIf bFewerOLDControlItemsThanNewControl = True Then
                        'one more item in the new control
                        sWarningMsg &= vbNewLine & "Because in the OLD form this control has LESS entries than in the NEW {" & sNEWFormNameBeforeUSI2_Module & "}," & vbNewLine _
                            & "its Index of the same entry has moved from {" & iIndex_OLDControl & "} to {" & iSearchIndex & "}." & vbNewLine _
                            & "The Index of this Item was adapted automatically to the new Item position."
                    End If
                End If

                'InfoBox
                If bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox = False Then
                    ' Only "Ignore" changes anything. It sets the ByRef flag, so the caller can
                    ' suppress every later ComboBox migration dialog, notes and problems alike.
                    ' Abort and Retry just close the dialog.
                    If ShowMessage.ShowMessage.ShowMsg(sWarningMsg & vbNewLine _
                                           & "At the end of the mirgration process you will get a summary of all migration problems/notes." & vbNewLine _
                                           & "This message included. You can save or print these.",
                                           "Click ""Ignore"" if further messages of this type are not to be displayed.",
                                           ShowMessage.ShowMsgImage.Information, ShowMessage.ShowMsgButtons.AbortRetryIgnore,
                                           ShowMessage.ShowMsgDefaultButton.Default, "ComboBox Migration note.", "Microsoft Sans Serif", 8) = DialogResult.Ignore Then
                        bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox = True
                    End If
                End If

                ' The text is added to sWarnings whether or not the dialog was shown, so the
                ' summary stays complete after "Ignore".
                sWarnings &= sWarningMsg & vbNewLine & "---------------" & vbNewLine & vbNewLine
                Return iNEWControlIndex
            End If
        Next

        ' No entry with the old text exists anywhere in the new list. cboObjColl_NEWControl(0)
        ' below requires the new list to hold at least one item.
        If bMoreOLDControlItemsThanNewControl Then
            'Extra entries of control {1} within form {2} were deleted.
            'Control {1} within form {2} changed it's Index by the value {3}.

            'InfoBox
            Dim sWarningMsg As String = "WARNING: There was a problem while migrating the following control:" & vbNewLine _
            & "The ComboBox {" & sPropertyName & "}" & vbNewLine _
            & "within the control {" & sOLDControlName & "}" & vbNewLine _
            & "on TabPage {" & sControlTabPageName & "}" & vbNewLine _
            & "of the old form {" & sOLDFormNameBeforeUSI2_Module & "}" & vbNewLine _
            & "correlated to Module {" & Module_No & "} connected to USI {" & USI_No & "}" & vbNewLine _
            & "has the Item {" & cboObjColl_OLDControl(iIndex_OLDControl).ToString() & "} with Index {" & iIndex_OLDControl & "} selected." & vbNewLine _
            & "Unfortunately, it could not be migrated into the new form {" & sNEWFormNameBeforeUSI2_Module & "} for the following reason:" & vbNewLine _
            & " -The index of the control is set higher in the old form than the control supports in the new form." & vbNewLine _
            & " -It was not possible to find an identical entry elsewhere in the new form control." & vbNewLine _
            & "Therefor, the Index for this ComboBox is set to default {0} (" & cboObjColl_NEWControl(0).ToString & ")!" & vbNewLine _
            & "Other possible Items are:" & vbNewLine & sPossibleItems & vbNewLine

            'InfoBox
            If bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox = False Then
                If ShowMessage.ShowMessage.ShowMsg(sWarningMsg & "Please check the ComboBox settings manually." & vbNewLine & vbNewLine _
                                       & "At the end of the mirgration process you will get a summary of all migration problems." & vbNewLine _
                                       & "This message included. You can save or print these.",
                                       "Click ""Ignore"" if further messages of this type are not to be displayed.",
                                       ShowMessage.ShowMsgImage.Information, ShowMessage.ShowMsgButtons.AbortRetryIgnore,
                                       ShowMessage.ShowMsgDefaultButton.Default, "ComboBox Migration problem.", "Microsoft Sans Serif", 8) = DialogResult.Ignore Then
                    bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox = True
                End If
            End If

            sWarnings &= sWarningMsg & "Please check the ComboBox settings manually." & vbNewLine & "---------------" & vbNewLine & vbNewLine

        Else
            'Control {1} within form {2} was not found, and it had to be recognized as a new control.

            'InfoBox
            Dim sWarningMsg As String = "WARNING: There was a problem while migrating the following control:" & vbNewLine _
            & "The ComboBox {" & sPropertyName & "}" & vbNewLine _
            & "within the control {" & sOLDControlName & "}" & vbNewLine _
            & "on TabPage {" & sControlTabPageName & "}" & vbNewLine _
            & "of the old form {" & sOLDFormNameBeforeUSI2_Module & "}" & vbNewLine _
            & "correlated to Module {" & Module_No & "} connected to USI {" & USI_No & "}" & vbNewLine _
            & "has the Item {" & cboObjColl_OLDControl(iIndex_OLDControl).ToString() & "} with Index {" & iIndex_OLDControl & "} selected." & vbNewLine _
            & "Unfortunately, it could not be migrated into the new form {" & sNEWFormNameBeforeUSI2_Module & "} for the following reason:" & vbNewLine _
            & " -It was not possible to find an identical entry elsewhere in the new form control." & vbNewLine _
            & "Therefor, the Index for this ComboBox is set to default {0} (" & cboObjColl_NEWControl(0).ToString & ")!" & vbNewLine _
            & "Other possible Items are:" & vbNewLine & sPossibleItems & vbNewLine

            'InfoBox
            If bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox = False Then
                If ShowMessage.ShowMessage.ShowMsg(sWarningMsg & "Please check the ComboBox settings manually." & vbNewLine & vbNewLine _
                                       & "At the end of the mirgration process you will get a summary of all migration problems." & vbNewLine _
                                       & "This message included. You can save or print these.",
                                       "Click ""Ignore"" if further messages of this type are not to be displayed.",
                                       ShowMessage.ShowMsgImage.Information, ShowMessage.ShowMsgButtons.AbortRetryIgnore,
                                       ShowMessage.ShowMsgDefaultButton.Default, "ComboBox Migration problem.", "Microsoft Sans Serif", 8) = DialogResult.Ignore Then
                    bDoNotContinueToDisplayMessagesOfTheSameType_ComboBox = True
                End If
            End If

            sWarnings &= sWarningMsg & "Please check the ComboBox settings manually." & vbNewLine & "---------------" & vbNewLine & vbNewLine
        End If

        ' Execution only reaches this point when no entry matched, and iNEWControlIndex was never
        ' assigned. The Integer default 0 is returned, which is the "default {0}" the warnings
        ' announce.
        Return iNEWControlIndex

    End Function

#End Region

    ''' <summary>
    ''' Looks for a control by name among the direct children of each tab page in the form's
    ''' TabControls, and one level deeper inside user controls whose names contain "UserControl_".
    ''' On a hit the owning tab page is shown, its name is written to sTabPage and the control is
    ''' returned. On a miss a location entry is appended to sReturnMsg and Nothing is returned.
    ''' </summary>
    Friend Function mod_Functions_SearchInsideActiveFormForControl(ByVal sUserControlName As String,
                                                                   ByVal sControlName As String,
                                                                   ByVal sControlElementName As String,
                                                                   ByVal frmFormWhichShouldContainControl As Form,
                                                                   ByRef sReturnMsg As String,
                                                                   Optional ByRef sTabPage As String = "",
                                                                   Optional ByVal bUseParameters As Boolean = False,
                                                                   Optional ByVal frmTheOtherForm As Form = Nothing) As Windows.Forms.Control

        Dim ThisFormName As String

        Dim USI_No As Integer
        Dim Module_No As Integer

        Dim bMemberRecentlyMissing As Boolean = False

        'Possible-Control-Hierariches are

        'A TabControl is the/one form's base control which contains all other controls.
        'Hosting Controls: TabControl,  Forms, Usercontrols, GroupBoxes, TabPages, Panels, etc.
        'The most outer control is always the Form in which latter control(s) is(are) visible.
        'Form
        '|--TabControl
        '|--TabPage  
        '.   |--GroupBox
        '.   |--GroupBox
        '.   .   |--GroupBox
        '.   .   |--Panel
        '.   |--Label 
        'And (for DIP_DipToUsb) they look just like this:
        'Form
        '|--TabControl
        '|--TabPage  
        '.   |--LMK1_UserControl
        '.   |--DAC_UserControl
        'Where a UserControl contains all form controls like this (item in straight parenthesis denotes the ControlName of the UserControl)
        '[LMK1_UserControl, LMK2_UserControl, ADC_UserControl]
        '|--GroupBox
        '|--GroupBox
        '.   |--GroupBox
        'In the case of a MUX_UserControl() it looks a bit different, as here, besides the regular control, there is the MUX itself, containing further controls
        'Form
        '|--TabControl
        '|--TabPage  
        '.   |--GroupBox
        '.   .   |--GroupBox
        '.   .       [MUX1_UserControl()]
        '.   .       |--GroupBox
        '.   |--MUX_UserControl()
        '.   .   |--GroupBox
        '.   .   |--GroupBox
        '.   .   .   |--GroupBox
        '.   .   |--ComboBox   'e.g. DAC0_OSK_PD
        Dim sTabPage_Returned As String = ""

        ' With no form given nothing is searched, sReturnMsg is left unchanged and Nothing is
        ' returned.
        If frmFormWhichShouldContainControl IsNot Nothing Then
            'Usually try to open the tabpage which contains the control to reconize the control

            For Each frmFormControl As System.Windows.Forms.Control In frmFormWhichShouldContainControl.Controls  '{InFormLoop1}
                'Check if a TabControl exists, in which further controls could be contained:
                If TypeOf frmFormControl Is Windows.Forms.TabControl Then
                    For Each TabPageControl As System.Windows.Forms.Control In frmFormControl.Controls
                        For Each innerControl As System.Windows.Forms.Control In TabPageControl.Controls

                            ' Labels are never matched, even if their name equals sControlName.
                            If Not (TypeOf innerControl Is Windows.Forms.Label) Then
                                ' With both the user control name and the element name empty, only
                                ' direct tab-page children are compared by name. Controls nested
                                ' in "UserControl_" hosts are searched in the final Else branch
                                ' only when an element name is given and the outer control's name
                                ' differs from sControlName.
                                If sUserControlName = String.Empty And sControlElementName = String.Empty Then


                                    If innerControl.Name = sControlName Then
                                        ' The tab page name is handed back through sTabPage only
                                        ' on a hit.
                                        TabPageControl.Show()
                                        If sTabPage <> TabPageControl.Name Then
                                            sTabPage = TabPageControl.Name
                                        End If
                                        Return DirectCast(innerControl, System.Windows.Forms.Control)
                                    End If

                                ElseIf sUserControlName = String.Empty And sControlName = sControlElementName And innerControl.Name = sControlName Then

                                    TabPageControl.Show()
                                    If sTabPage <> TabPageControl.Name Then
                                        sTabPage = TabPageControl.Name
                                    End If
                                    Return DirectCast(innerControl, System.Windows.Forms.Control) 'Control in case of an pure Usercontrol

                                    'Special handling for controls which are missing in old Event of USEL and are therefore known new in the current USI
                                    'It can happen, that the old eventProceedure is missing certain controls. This is due to the fact that the DAC-Controls were added later to the Cfg File with the ADC controls in off.
                                    'Therefore ADC01... won't hold the Values ADC8, ADC9,  ADC16-ADC19 which are then surely present in the current USI.
                                    'The same issue holds true for ADC17, ADC18, ADC19 in the UNI / mini. Nevertheless, they might be found, checked, then turned off and then turned on and checked again causing a potential crash.
                                    'Same very possibly within the DAC_USerControl() 'see DAC0_05_DAC_SEL

                                ElseIf sUserControlName = String.Empty And Not sControlName = sControlElementName And innerControl.Name = sControlName Then

                                    ' The flag is set before the property search, so it stays True
                                    ' when the control name matches but no property does. The loop
                                    ' then goes on to the next control.
                                    bMemberRecentlyMissing = True
                                    'Return the container/member control (= innerControl), and if it should exist, the subControl (="One/Clone of Both")
                                    Dim type As System.Type = innerControl.GetType()
                                    Dim aMemberControlproperties() As System.Reflection.PropertyInfo = type.GetProperties()
                                    For Each propertyInfo As System.Reflection.PropertyInfo In aMemberControlproperties
                                        If propertyInfo.Name = sControlElementName Then
                                            TabPageControl.Show()
                                            If sTabPage <> TabPageControl.Name Then
                                                sTabPage = TabPageControl.Name
                                            End If
                                            Return DirectCast(innerControl, System.Windows.Forms.Control)
                                        End If
                                    Next

                                ElseIf sUserControlName <> String.Empty And sControlName = sControlElementName _
                                    And TypeOf innerControl Is Windows.Forms.UserControl _
                                    And innerControl.Name.Contains("UserControl_") _
                                    And innerControl.Name.Substring(innerControl.Name.IndexOf("_") + 1) = sUserControlName Then
                                    'TabPage selector Case three: Control is a UserControl
                                    'Search for controls within "UserControl_xyz" and return the found control(s)
                                    'The controlKind is unknown, so check the parent contol (UserControl stuff) for the searched child control!
                                    For Each UserControl_xyz_subControl As System.Windows.Forms.Control In innerControl.Controls
                                        ' The host was matched by the text after the first
                                        ' underscore in its name, e.g. "UserControl_MUX_PLL"
                                        ' matches sUserControlName "MUX_PLL".
                                        If UserControl_xyz_subControl.Name = sControlName Then
                                            'NEW Handling of finding and returning a control of a certain name
                                            TabPageControl.Show()
                                            If sTabPage <> TabPageControl.Name Then
                                                sTabPage = TabPageControl.Name
                                            End If
                                            Return DirectCast(UserControl_xyz_subControl, System.Windows.Forms.Control)
                                        End If
                                    Next

                                ElseIf sUserControlName <> String.Empty And Not sControlName = sControlElementName _
                                    And TypeOf innerControl Is Windows.Forms.UserControl _
                                    And innerControl.Name.Contains("UserControl_") _
                                    And innerControl.Name.Substring(innerControl.Name.IndexOf("_") + 1) = sUserControlName Then
                                    'The controlKind is unknown, so check the parent contol (UserControl stuff) for the searched child control!
                                    For Each UserControl_xyz_subControl As System.Windows.Forms.Control In innerControl.Controls
                                        If UserControl_xyz_subControl.Name = sControlName Then
                                            'Return the container/member control (= UserControl_xyz_subControl), and if it should exist, the subControl (="One/Clone of Both")
                                            bMemberRecentlyMissing = True
                                            Dim type As System.Type = UserControl_xyz_subControl.GetType()
                                            Dim aMemberControlproperties() As System.Reflection.PropertyInfo = type.GetProperties()
                                            For Each propertyInfo As System.Reflection.PropertyInfo In aMemberControlproperties
                                                ' Property names are compared exactly. GetProperties
                                                ' lists only public properties, so a non-public
                                                ' member with this name is not found.
                                                If propertyInfo.Name = sControlElementName Then
                                                    TabPageControl.Show()
                                                    If sTabPage <> TabPageControl.Name Then
                                                        sTabPage = TabPageControl.Name
                                                    End If
                                                    Return DirectCast(UserControl_xyz_subControl, System.Windows.Forms.Control)
                                                End If
                                            Next

                                        End If
                                    Next
                                Else
                                    'No UserControl is defined, but controls with standard controls residing within "UserControls_xyz" should also be returned:
                                    If TypeOf innerControl Is Windows.Forms.UserControl And innerControl.Name.Contains("UserControl_") And sUserControlName = String.Empty Then
                                        'MUX_Controls on "UserControl_MUX_PLL_Configuration" and should be ignored/not handled by default 
                                        'as there are other similiar controls living in other usercontrols (e.g SCLK_Controls as part of the clk_UserControl.vb)
                                        'The controlKind is unknown, so check the parent contol (UserControl stuff) for the searched child control!
                                        For Each UserControlinTab_subControl As System.Windows.Forms.Control In innerControl.Controls
                                            ' The sub control is returned by name alone. No
                                            ' property check for sControlElementName is done in
                                            ' this branch.
                                            If UserControlinTab_subControl.Name = sControlName Then
                                                'NEW Handling of finding and returning a control of a certain name
                                                TabPageControl.Show()
                                                If sTabPage <> TabPageControl.Name Then
                                                    sTabPage = TabPageControl.Name
                                                End If
                                                Return DirectCast(UserControlinTab_subControl, System.Windows.Forms.Control)
                                            End If
                                        Next
                                    End If

                                End If
                            End If
                        Next
                    Next
                End If
            Next

            ' With bUseParameters True the report names frmTheOtherForm instead, which must then
            ' be set.
            If bUseParameters = False Then
                ' The name must contain " -", "USI No.:" and "Module No.:", each number two
                ' characters long, or Substring or Convert.ToInt32 throws. "USI No.:03" yields 3,
                ' so leading zeros are not shown in the report.
                ThisFormName = frmFormWhichShouldContainControl.Name.Substring(0, frmFormWhichShouldContainControl.Name.IndexOf(" -"))
                USI_No = Convert.ToInt32(frmFormWhichShouldContainControl.Name.Substring(frmFormWhichShouldContainControl.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
                Module_No = Convert.ToInt32(frmFormWhichShouldContainControl.Name.Substring(frmFormWhichShouldContainControl.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
            Else
                ThisFormName = frmTheOtherForm.Name.Substring(0, frmTheOtherForm.Name.IndexOf(" -"))
                USI_No = Convert.ToInt32(frmTheOtherForm.Name.Substring(frmTheOtherForm.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
                Module_No = Convert.ToInt32(frmTheOtherForm.Name.Substring(frmTheOtherForm.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
            End If


            If sTabPage <> "" Then
                sTabPage_Returned = " / TabPage: " + sTabPage
            End If

            ' The padding equals the width of the "Form: ..." prefix, so continuation lines start
            ' under its end. For USI 3, module 1 and form "ADCs", "Form: 3 1 ADCs" is 14
            ' characters.
            Dim iTotalSpaceLen As Integer = ("Form: " + USI_No.ToString + " " + Module_No.ToString + " " + ThisFormName).Length
            Dim sAddNecessarySpaces As String = ""
            sAddNecessarySpaces = sAddNecessarySpaces.PadLeft(iTotalSpaceLen, " "c)

            ' This appends, so the caller's sReturnMsg collects one entry per control that was not
            ' found.
            sReturnMsg += "Form: " + USI_No.ToString + " " + Module_No.ToString + " " + ThisFormName

            If sTabPage_Returned <> "" Then
                ' Without a tab page, " / Control:" follows on the same line as the form.
                sReturnMsg += sTabPage_Returned + vbNewLine + sAddNecessarySpaces
            End If
            sReturnMsg += " / Control: " + sControlName + vbNewLine

            ' The element line is written only when an element name is given and differs from the
            ' control name.
            If sControlElementName <> sControlName And sControlElementName <> "" Then
                sReturnMsg += sAddNecessarySpaces + " / Element: " + sControlElementName
                ' The flag is True here only if a control with the wanted name was found but none
                ' of its public properties was named sControlElementName. A property match returns
                ' before this report is built.
                If bMemberRecentlyMissing Then
                    sReturnMsg += " << recently missing" + vbNewLine
                Else
                    sReturnMsg += vbNewLine
                End If
            End If
        End If

        Return Nothing

    End Function
    Friend Sub mod_Functions_SaveInfoFile(ByVal sOutputString As String)

        ' An empty text shows no dialog and writes nothing.
        If Not sOutputString = String.Empty Then
            Dim b As New SaveFileDialog
            ' The default folder under the user's Documents is set and created only once.
            ' Afterwards the last used folder is kept.
            If mod_Variables.ProjectWideVariables.sInfoFile_Path = String.Empty Then
                mod_Variables.ProjectWideVariables.sInfoFile_Path = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                mod_Variables.ProjectWideVariables.sInfoFile_Path = Path.Combine(mod_Variables.ProjectWideVariables.sInfoFile_Path, "PowerConfigAdvanced\InfoFiles")
                If Not Directory.Exists(mod_Variables.ProjectWideVariables.sInfoFile_Path) Then
                    Directory.CreateDirectory(mod_Variables.ProjectWideVariables.sInfoFile_Path)
                End If
            End If
            b.InitialDirectory = mod_Variables.ProjectWideVariables.sInfoFile_Path
            ' The time part uses hyphens because ":" is not allowed in Windows file names.
            b.FileName = "InfoFile_" & mod_Functions_SuggestionForFileName() & "_" & System.DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".info"
            b.Filter = "INFO Files (*.info)|*.info|All Files (*.*)|*.*"
            If b.ShowDialog = DialogResult.OK Then
                ' An existing file of that name is overwritten.
                File.WriteAllText(b.FileName, sOutputString)
                ' The chosen folder becomes the start folder for the next save.
                mod_Variables.ProjectWideVariables.sInfoFile_Path = System.IO.Path.GetDirectoryName(b.FileName)
            End If
        End If

    End Sub


End Module
End Namespace
