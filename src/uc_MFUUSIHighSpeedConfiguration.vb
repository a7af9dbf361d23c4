' Lets a parent form set up the USI high-speed multiplexer through three groups of MuxControls:
' ten data-to-USI controls, six word-selector controls and ten USI-to-system controls. It then
' sends their selected indices as one write command. The parent pushes item lists through the two
' write-only list properties and calls FillUSIToSystemMuxControlComboBoxes. That method builds
' entries from FriendGlobal_strctModuleInfo and an optional lstSpecFunc, and during init it picks
' defaults for the first three USI-to-system controls based on the module types it finds. Every
' control is looked up by a name built from an index, so designer names must match those patterns.
' Writing joins each control's hex index in a fixed order and passes the result to
' mod_Events_WriteIntoUSBSendBuffer.
Option Explicit On
Option Strict On

Imports ACU_Controls
Imports System.ComponentModel
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Friend Class uc_MFUUSIHighSpeedConfiguration

#Region "UserControl variables"
    ''' <summary>
    ''' Starts False and becomes True only when uc_MFUUSIHighSpeedConfiguration_Shown is called.
    ''' </summary>
    Private bUserControlCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' Set to True in the same call as bUserControlCompletelyLoaded.
    ''' </summary>
    Private bParentFormCompletelyLoaded As Boolean = False


#Region "Properties"
    ''' <summary>
    ''' Acts as a write-only property because the getter always returns Nothing. Assigning a list
    ''' rebuilds all ten DataToUSIMuxControls. An empty list only shows a debug error, and assigning
    ''' Nothing throws at lst.Count.
    ''' </summary>
    <DefaultValue(""),
    Description("Die Einträge der MuxControls sind modulabhängig und müssen daher vom ParentForm übergeben werden.")>
    Friend Property plstDataToUSIMuxInputEntries() As List(Of String)
        Get
            Return Nothing
        End Get
        Set(ByVal lst As List(Of String))
            FillDataToUSIMuxControlComboBoxes(lst)
        End Set
    End Property


    ''' <summary>
    ''' Acts as a write-only property because the getter always returns Nothing. Assigning a list
    ''' rebuilds the six word-selector controls, each with a leading "Disable" entry. The rules for
    ''' an empty list and for Nothing are the same as for plstDataToUSIMuxInputEntries.
    ''' </summary>
    <DefaultValue(""),
    Description("Die Einträge der MuxControls sind modulabhängig und müssen daher vom ParentForm übergeben werden.")>
    Friend Property plstUSIWordSelectorMuxInputEntries() As List(Of String)
        Get
            Return Nothing
        End Get
        Set(ByVal lst As List(Of String))
            FillUSIWordSelectorMuxControlComboBoxes(lst)
        End Set
    End Property

#End Region

#End Region


#Region "UserControl related Variables"
    ''' <summary>
    ''' Backing field for pbUSIGap. It starts False, so all ten data-to-USI rows are visible.
    ''' </summary>
    Private bUSIGap As Boolean = False
    ''' <summary>
    ''' Setting True hides the labels for data-to-USI rows 07 to 10 and hides and disables their
    ''' MuxControls. Setting False shows and enables them again. Rows 01 to 06 and the other mux
    ''' groups are left as they are.
    ''' </summary>
    <DefaultValue("False"),
    Description("Gibt an ob USI-Gap unterstützt wird oder nicht.")>
    Friend Property pbUSIGap() As Boolean
        Get
            Return (bUSIGap)
        End Get
        Set(ByVal value As Boolean)
            bUSIGap = value

            Dim iIndex As Integer

            ' The "00" format pads the index, so 7 gives "lbl_USI_H_C_USI07" and
            ' "DataToUSIMuxControl07". Each of these names must exist in Controls, or the property
            ' access that follows fails on Nothing.
            For iIndex = 7 To 10

                Dim lbl As Label
                Dim muxctrlDTU As MuxControl

                lbl = DirectCast(Controls.Item("lbl_USI_H_C_USI" & iIndex.ToString("00")), Label)
                lbl.Visible = Not bUSIGap

                muxctrlDTU = DirectCast(Controls.Item("DataToUSIMuxControl" & iIndex.ToString("00")), MuxControl)
                muxctrlDTU.Enabled = Not bUSIGap
                muxctrlDTU.Visible = Not bUSIGap
            Next iIndex
        End Set
    End Property

    ''' <summary>
    ''' Stays -1 until the parent assigns a USI number.
    ''' </summary>
    Private iParentUSINr As Integer = -1
    <DefaultValue("-1"),
    Description("USI-Nummer des Parent-Moduls")>
    Friend Property piParentUSINr() As Integer
        Get
            Return (iParentUSINr)
        End Get
        Set(ByVal value As Integer)
            iParentUSINr = value
        End Set
    End Property

    ''' <summary>
    ''' Stays -1 until the parent assigns a module number.
    ''' </summary>
    Private iParentModuleNr As Integer = -1
    <DefaultValue("-1"),
    Description("Module-Nummer des Parent-Moduls")>
    Friend Property piParentModuleNr() As Integer
        Get
            Return (iParentModuleNr)
        End Get
        Set(ByVal value As Integer)
            iParentModuleNr = value
        End Set
    End Property

#End Region


#Region "Form Routines"

    Private Sub LoadThisUserControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


    ''' <summary>
    ''' Has no Handles clause, so it runs only when the parent calls it explicitly. It marks both
    ''' load flags as complete.
    ''' </summary>
    Friend Sub uc_MFUUSIHighSpeedConfiguration_Shown()
        'Load-Routinen etc.

        bParentFormCompletelyLoaded = True
        bUserControlCompletelyLoaded = True
    End Sub

#End Region


#Region "DataToUSIMuxControls"

    ''' <summary>
    ''' Gives the same list to each of DataToUSIMuxControl01 to DataToUSIMuxControl10, so every
    ''' entry's position is the same across all ten controls.
    ''' </summary>
    Private Sub FillDataToUSIMuxControlComboBoxes(lst As List(Of String))
        'Alle DataToUSIMuxControls-ComboBox-Einträge angeben.

        Dim iMuxControlNrIndex As Integer

        ' An empty list stops the method before any control is cleared, so the previous entries
        ' stay in place.
        If (lst.Count = 0) Then
            ShowMsg("Not all 'uc_MFUUSIHighSpeedConfiguration' variable initialized - DEBUG!", ShowMsgImage.iERRORImage, "Debug", "Microsoft Sans Serif", 8)
            Exit Sub
        End If

        'Alle Mux-Controls durchlaufen und füllen.
        For iMuxControlNrIndex = 1 To 10

            ' The control is cleared before refilling, so assigning the property again replaces
            ' the entries instead of adding duplicates.
            DirectCast(Controls.Item("DataToUSIMuxControl" & iMuxControlNrIndex.ToString("00")), MuxControl).pcboMuxItems.Clear()

            For Each item In lst
                DirectCast(Controls.Item("DataToUSIMuxControl" & iMuxControlNrIndex.ToString("00")), MuxControl).pcboMuxItems.Add(item)
            Next


            ' Control 03 starts at the second entry and all the others start at the first. For
            ' example, with the list {A, B, C}, control 03 shows B and controls 01, 02 and 04 to
            ' 10 show A.
            If iMuxControlNrIndex = 3 Then
                DirectCast(Controls.Item("DataToUSIMuxControl" & iMuxControlNrIndex.ToString("00")), MuxControl).piMuxSelectedIndex = 1
            Else
                DirectCast(Controls.Item("DataToUSIMuxControl" & iMuxControlNrIndex.ToString("00")), MuxControl).piMuxSelectedIndex = 0
            End If

            ' Marks the defaults just set as unchanged, so they do not appear as user edits.
            DirectCast(Controls.Item("DataToUSIMuxControl" & iMuxControlNrIndex.ToString("00")), MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
        Next iMuxControlNrIndex

    End Sub

#End Region


#Region "USIWordSelectorControls"

    ''' <summary>
    ''' Control names here use a single-digit suffix ("USIWordSelectorMuxControl1"), unlike the
    ''' two-digit names used by the other groups.
    ''' </summary>
    Private Sub FillUSIWordSelectorMuxControlComboBoxes(lst As List(Of String))
        'Alle USIWordSelectorMuxControls-ComboBox-Einträge angeben.

        Dim iMuxControlNrIndex As Integer

        ' As with the data-to-USI controls, an empty list leaves the existing entries untouched.
        If (lst.Count = 0) Then
            ShowMsg("Not all 'uc_MFUUSIHighSpeedConfiguration' variable initialized - DEBUG!", ShowMsgImage.iERRORImage, "Debug", "Microsoft Sans Serif", 8)
            Exit Sub
        End If

        'Alle Mux-Controls durchlaufen und füllen.
        For iMuxControlNrIndex = 1 To 6

            'Zuerst Clearen nicht vergessen.
            DirectCast(Controls.Item("USIWordSelectorMuxControl" & iMuxControlNrIndex.ToString("0")), MuxControl).pcboMuxItems.Clear()

            'Disable hinzufügen
            DirectCast(Controls.Item("USIWordSelectorMuxControl" & iMuxControlNrIndex.ToString("0")), MuxControl).pcboMuxItems.Add("Disable")

            ' The list items come after "Disable", so list item k sits at combo index k+1. For
            ' example, a list of 4 gives 5 entries, with index 0 being Disable.
            For Each item In lst
                DirectCast(Controls.Item("USIWordSelectorMuxControl" & iMuxControlNrIndex.ToString("0")), MuxControl).pcboMuxItems.Add(item)
            Next

            ' Every word selector starts on "Disable".
            DirectCast(Controls.Item("USIWordSelectorMuxControl" & iMuxControlNrIndex.ToString("0")), MuxControl).piMuxSelectedIndex = 0

            DirectCast(Controls.Item("USIWordSelectorMuxControl" & iMuxControlNrIndex.ToString("0")), MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

        Next iMuxControlNrIndex

    End Sub

#End Region


#Region "Color Changes"

    ''' <summary>
    ''' Only TextBoxes and ComboBoxes placed directly on this control are recolored. Controls nested
    ''' inside the MuxControls are not reached here; those are reset through each MuxControl's own
    ''' method of the same name.
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
        'Methode zur Änderung aller Hintergrundfarben.

        For Each ctrl As Control In Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next
    End Sub

#End Region 'Direct Color Changes


#Region "Fill USIToSystem MuxControl"
    'In dieser Sub wird die Mux-Control angegeben! Die Entities hingegen immer vom Modul
    'Damit haben wird immer den Vorteil das die Entity vom Modul nachher in den Controls angezeigt wird
    'Die muxcontrols selbst sind nur für da User-Interface da, um etwas ganz einfach anzugeben
    '* USI die an Modul ganz oben angesteckt ist... Hierzu wird lstSpecFunc verwendet
    '* USI die mit unter von links nach rechts angestckt sind. Hierzu wird FriendGlobal_strctModuleInfo verwendet
    Friend Sub FillUSIToSystemMuxControlComboBoxes(bInit As Boolean, bMFUIsLWL As Boolean, lstSpecFunc As List(Of String))
        ' Rebuilds each of USIToSystemMuxControl01 to USIToSystemMuxControl10 with one entry per
        ' USI slot from 1 to 10, so entry index = slot - 1. When bInit is True, it also picks
        ' defaults. Control 01 gets the first ICM III or ADIOM slot, control 02 gets the first ADC
        ' slot and control 03 gets the second ADC slot.
        Dim iActualUSIMuxSelected As Integer
        Dim bSomehowSelectionChanged As Boolean
        Dim iADCModuleCount As Integer
        Dim iICMIIIOrADIOMModuleCount As Integer
        Dim bADCTypeDetected As Boolean = False

        'Var.
        Dim iLoopIndex As Integer
        ' This index moves through lstSpecFunc only when an empty slot from 7 upward takes a
        ' special-function name. It is reset to 0 for each outer control.
        Dim iLoopIndexHelper As Integer = 0 'Wird verwendet um lstSpecFunc durchzugehen.

        ' During a reconfiguration, bDoNotSetAsterisk stays True for the whole rebuild. It is set
        ' back to False at the end whether or not bInit was True.
        If Not (bInit) Then
            ProjectWideVariables.bDoNotSetAsterisk = True
        End If

        'Alle Mux-Controls durchlaufen und füllen.
        For iUSIToSystemMuxIndex As Integer = 1 To 10

            'Variablen resetten
            bADCTypeDetected = False
            ' The counters restart for each outer control because every control rescans slots 1 to
            ' 10. A count therefore means the number of matches up to and including the current
            ' slot.
            iADCModuleCount = 0 'ADC18-Bit
            iICMIIIOrADIOMModuleCount = 0
            ' The selection and changed flag are saved before Clear wipes them. Afterwards the old
            ' index is always restored when bInit is False. When bInit is True, it is restored
            ' only if no default was found. The colors are reset only if pbSomehowSelectionChanged
            ' was False.
            iActualUSIMuxSelected = DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).piMuxSelectedIndex
            bSomehowSelectionChanged = DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).pbSomehowSelectionChanged

            'Mux löschen und komplett neu befüllen
            DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).pcboMuxItems.Clear()
            ' Redraws the now empty control before it is filled again.
            DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).Refresh()

            'Mux-ComboBox mit entsprechenden Werten füllen. 
            iLoopIndexHelper = 0
            ' Slots are added in order, so slot n always lands at index n - 1. When bMFUIsLWL is
            ' True and lstSpecFunc is Nothing, the loop stops before slot 7. In that case only six
            ' entries exist and only slots 1 to 6 are counted.
            For iLoopIndex = 1 To 10

                'Aussteigen Wenn iLoopIndex=7 und bMFUIsLWL=True und lstSpecFunc nothing... Dann Schleife beenden
                If bMFUIsLWL And iLoopIndex = 7 And lstSpecFunc Is Nothing Then Exit For

                'Add usi
                If FriendGlobal_strctModuleInfo(iLoopIndex, 1).iAttributes <> 0 Then
                    ' A slot with non-zero attributes is listed by number and short description,
                    ' for example "USI No.04 " followed by the description.
                    DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).pcboMuxItems.Add("USI No." & iLoopIndex.ToString("00") & " " & FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort)
                Else

                    ' Each empty slot from 7 upward takes the next lstSpecFunc name. For example,
                    ' if slots 7 and 9 are empty, they show lstSpecFunc(0) and lstSpecFunc(1), and
                    ' slots 8 and 10 must be occupied. The list needs one name for each such empty
                    ' slot.
                    If lstSpecFunc IsNot Nothing And iLoopIndex >= 7 Then
                        DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).pcboMuxItems.Add(lstSpecFunc(iLoopIndexHelper))
                        iLoopIndexHelper += 1
                    Else
                        ' Any other empty slot is shown as "USI No.nn Unused" so that entry
                        ' positions still match slot numbers.
                        DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).pcboMuxItems.Add("USI No." & iLoopIndex.ToString("00") & " Unused")
                    End If
                End If

                'Index für USIToSystemMuxControl01 und USIToSystemMuxControl02 aktualisieren
                If FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort IsNot Nothing Then
                    'Nur wenn <><? vergleichen, da sonst Debug-Exit in VBA-Emulator (Test).
                    If (FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("18BitADCII") Or
                        FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("ADC24")) Then iADCModuleCount += 1 'ADC18 oder ADC24
                    ' ICM III and ADIOM modules share one counter, which is used only for the
                    ' default of control 01.
                    If (FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("ICM III") Or
                        FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("ADIOM")) Then iICMIIIOrADIOMModuleCount += 1
                End If

                'Nur wenn bInit=True kann folgendes geändert werden. Wurde definitiv ADCType gefunden > bADCTypeDetected = True
                If bInit AndAlso Not (bADCTypeDetected) Then

                    'Default-ADCType "USIToSystemMuxControl01" = LWL-Modul suchen
                    If iUSIToSystemMuxIndex = 3 AndAlso iADCModuleCount = 2 AndAlso
                        (FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort IsNot Nothing) AndAlso
                        (FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("18BitADCII") Or
                         FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("ADC24")) Then
                        ' The check requires count = 2 and an ADC description on this very slot.
                        ' That picks the slot where the second ADC appears, not a later non-ADC
                        ' slot that also sees count 2. For example, with ADCs at slots 2 and 5,
                        ' control 03 gets index 4.
                        DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).piMuxSelectedIndex = iLoopIndex - 1
                        ' Once a default is chosen, no later slot may overwrite it, and the saved
                        ' index is not restored.
                        bADCTypeDetected = True
                    End If

                    'Falls das erste mal kein ADC18 gefunden wurde, dann ein zweites mal suchen! Genau diese Stelle ist wichtig.
                    If iUSIToSystemMuxIndex = 2 AndAlso iADCModuleCount = 1 AndAlso
                        (FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort IsNot Nothing) AndAlso
                        (FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("18BitADCII") Or
                         FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("ADC24")) Then
                        ' The same rule is applied to the first ADC. In the example with ADCs at
                        ' slots 2 and 5, control 02 gets index 1.
                        DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).piMuxSelectedIndex = iLoopIndex - 1
                        bADCTypeDetected = True
                    End If


                    'iUSIToSystemMuxIndex Default automatisch generieren
                    If iUSIToSystemMuxIndex = 1 AndAlso iICMIIIOrADIOMModuleCount = 1 AndAlso
                        (FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort IsNot Nothing) AndAlso
                        (FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("ICM III") Or
                         FriendGlobal_strctModuleInfo(iLoopIndex, 1).MinRequirementsForPCA.sPCADescriptionShort.Contains("ADIOM")) Then
                        ' Control 01 defaults to the first slot holding an ICM III or ADIOM. For
                        ' example, such a module at slot 3 gives index 2.
                        DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).piMuxSelectedIndex = iLoopIndex - 1
                        bADCTypeDetected = True
                    End If

                End If 'If Not(bADCTypeDetected) Then

            Next iLoopIndex

            'Den zu Beginn gesetzten Index auf diese USIToSystemMuxControl++ wieder drauf geben.
            If Not (bInit) Then
                'Falls nur rekonfiguriert wird. Dann habe diese Funktion nicht zu interessieren. Ergo bestehenden Wert beibehalten.
                DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).piMuxSelectedIndex = iActualUSIMuxSelected
            Else
                'Nur falls noch nicht gesetzt werden darf, dann wieder auf den alten Wert zurück setzen!
                If Not (bADCTypeDetected) Then DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).piMuxSelectedIndex = iActualUSIMuxSelected
            End If

            'Nur falls nicht bSomehowSelectionChanged = ändert, dann Farben aktualisieren.
            If Not (bSomehowSelectionChanged) Then DirectCast(Controls.Item("USIToSystemMuxControl" & iUSIToSystemMuxIndex.ToString("00")), MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()


        Next iUSIToSystemMuxIndex

        ' Cleared after all ten controls are rebuilt, including when bInit was True.
        ProjectWideVariables.bDoNotSetAsterisk = False

    End Sub

#End Region


#Region "Write Routines"

    ''' <summary>
    ''' Nothing is written unless the user confirms.
    ''' </summary>
    Friend Sub btn_WriteUSIHighSpeedConfiguration_Click() Handles btn_WriteUSIHighSpeedConfiguration.Click
        ' Any answer other than Yes leaves the configuration unsent.
        If ShowMsg("Are you sure that you want to write the USI HighSpeed configuration into RAM?", "This will overwrite the current configuration.", ShowMsgImage.iWARNINGImage, ShowMsgButtons.iYESNOButtons, ShowMsgDefaultButton.iButton1Default, "Writing USI high speed configuration", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
            WriteUSIHighSpeedConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' Sends the current selections without asking for confirmation. The confirmation step is
    ''' handled only by the button handler.
    ''' </summary>
    Friend Sub WriteUSIHighSpeedConfiguration()

        ' The payload joins 26 hex fields, with the highest-numbered control of each group first.
        ' The order is word selectors 6 to 1, then USI-to-system controls 10 to 01, then
        ' data-to-USI controls 10 to 01. A word-selector value includes the "Disable" offset, so 0
        ' means Disable.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP064_USIMultiplexer",
                                                             USIWordSelectorMuxControl6.f_sMuxSelectedIndexAsHexValue() &
                                                             USIWordSelectorMuxControl5.f_sMuxSelectedIndexAsHexValue() &
                                                             USIWordSelectorMuxControl4.f_sMuxSelectedIndexAsHexValue() &
                                                             USIWordSelectorMuxControl3.f_sMuxSelectedIndexAsHexValue() &
                                                             USIWordSelectorMuxControl2.f_sMuxSelectedIndexAsHexValue() &
                                                             USIWordSelectorMuxControl1.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl10.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl09.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl08.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl07.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl06.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl05.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl04.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl03.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl02.f_sMuxSelectedIndexAsHexValue() &
                                                             USIToSystemMuxControl01.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl10.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl09.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl08.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl07.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl06.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl05.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl04.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl03.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl02.f_sMuxSelectedIndexAsHexValue() &
                                                             DataToUSIMuxControl01.f_sMuxSelectedIndexAsHexValue()
                                   )

    End Sub

#End Region


End Class
End Namespace
