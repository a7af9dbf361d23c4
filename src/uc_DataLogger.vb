Namespace Power_Config_Advanced
Public Class uc_DataLogger

    <ComponentModel.DefaultValue("")> _
    <ComponentModel.Description("Die Einträge der MuxControls sind Modulabhängig und müssen daher vom ParentForm übergeben werden.")> _
    Friend Property plstDataLoggerEntrys As List(Of String)
        Get
            ' The entry list is not stored, so the getter always returns Nothing.
            Return Nothing
        End Get
        Set(ByVal value As List(Of String))
            ' Each assignment refills all 20 selectors from the list.
            FillDataLoggerMuxComboBoxesControls(value)
        End Set
    End Property

#Region "Variablendeklaration"

    ''' <summary>
    ''' The name stays empty until a parent form is found. Every channel check is skipped while it
    ''' is empty.
    ''' </summary>
    Dim sParentFORMName As String = String.Empty
    Dim bUserControlCompletelyLoaded As Boolean = False
    Dim bParentFormCompletelyLoaded As Boolean = False

#End Region

#Region "Anmelden am 'SendToUserControl'"

    'Wird aufgerufen wenn das uc das Ram erreicht.
    Private Sub LoadThisUserControl_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Gets the Name of the ParentFORM
        If Not Me.ParentForm Is Nothing Then
            ' The form name is read again in uc_DataLogger_Shown, so a name that was not available
            ' at Load is picked up then.
            If Not Me.ParentForm.Name Is Nothing Then
                sParentFORMName = Me.ParentForm.Name
            End If
        End If

        'Nach dem erreichen des RAM's Muss sich das UC am Senden für den loacl Event Handler melden damit dessen Event funktionieren.
        'Immer wenn ein Event das Ram erreicht wird dort die Funktion'SendToUserControl()' aufgerufen in welcher alle 'lokalen Event Handler' die im Ram vorhanden sind auf das Event gecheckt werden.
        'Wenn der Handler dem Event enspricht wird dessen Subroutine ausgeführt. Für eine genau beschreibung wie die Funktion arbeitet siehe 'SendToUserControl()' und die einzelnen 'lokale Event Handler'.

        'Dataloggerchecker Sender.   'Es gibt mehrere lokale Event Handler die auf das Event warten. Welche dies sind kann bei 'Add Handler' in der Allpositionliste der 'SendToUserControl() nachgelesen werden.
        AddHandler evt_modEvents_To_frmDataLogger_ucDataLoggerMuxControlSelectionChanged, AddressOf Me.CheckIfDataLoggerChannelAlreadyUsedByOtherModule
    End Sub


    'Aufgerufen wenn die Form in welcher sich das UC befindet komplett geladen wurde.
    Friend Sub uc_DataLogger_Shown()

        'Gets the Name of the ParentFORM
        If Not Me.ParentForm Is Nothing Then
            If Not Me.ParentForm.Name Is Nothing Then
                sParentFORMName = Me.ParentForm.Name
            End If
        End If

        ' When the name is empty, the loaded flags stay False and the initial channel check is not
        ' sent.
        If sParentFORMName = String.Empty Then
            ShowMessage.ShowMessage.ShowMsg("Not all 'uc_DataLogger' variables initialized - DEBUG!", ShowMessage.ShowMsgImage.Info, "Debug", "Microsoft Sans Serif", 8)
        Else
            bParentFormCompletelyLoaded = True

            bUserControlCompletelyLoaded = True

            'Aufgerufen damit der Status des DataLoggerChannels sofort abgefragt wird. Falls er bereits benutzt ist wird er ins Tab.Pae 'Other' verschoben.
            mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Me, EventArgs.Empty)
        End If

    End Sub

#End Region

#Region "DataLoggerSelector"

#Region "Fields"

    Private Sub FillDataLoggerMuxComboBoxesControls(ByVal lst As List(Of String))

        ' An empty list leaves all 20 controls untouched and attaches no handlers. A Nothing list
        ' throws on Count.
        If lst.Count = 0 Then
            ShowMessage.ShowMessage.ShowMsg("Not all 'uc_DataLogger' variable initialized - DEBUG!", ShowMessage.ShowMsgImage.Info, "Debug", "Microsoft Sans Serif", 8)
        Else
            For i As Integer = 1 To 20
                ' The controls are found by their designer names "mxctrl_DataLogger01" to "20". A
                ' renamed control is not found, and the following member access throws.
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270                                                  'Expand control butten width
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).piControlLargeWidth = 270
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).pbchk_ExpandControl = False                                                                            'Initial settings for control state
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).pbInvertedOutputCheckBoxVisible = False
                ' The caption shows the two-digit channel number, for example "Data Logger Ch.05".
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).psControlName = "Data Logger Ch." & i.ToString("00")
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).pbExpandControlButtonVisible = True
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).pcboMuxItems.Clear()

                For Each str As String In lst
                    CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).pcboMuxItems.Add(str)
                Next

                ' Index 0 means the channel is free. DataLoggerMuxChanged treats only an index
                ' above 0 as in use.
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).piMuxSelectedIndex = 0
                CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                ' The change handlers are attached only here, and Dispose removes them by the same
                ' names.
                AddHandler CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).evt_MuxControlSelectedIndexORInvertCheckedChanged, AddressOf Me.DataLoggerMuxChanged
            Next

        End If

    End Sub


    Friend Sub DataLoggerMuxChanged(sender As Object, ByVal e As EventArgs)

        'Makes sense but needed?? Returns the reference of the muxControl.
        Dim refMxCtrl As ACU_Controls.MuxControl = CType(sender, ACU_Controls.MuxControl)

        ' The channel number comes from the last two characters of the control name, so
        ' "mxctrl_DataLogger07" gives 7. It indexes the shared table, which is used here only for
        ' 1 to 20.
        Dim iMuxControlNumber As Integer = Convert.ToInt32(mod_Functions_StringRight(refMxCtrl.Name, 2))

        Try
            If CType(Me.Controls(refMxCtrl.Name), ACU_Controls.MuxControl).piMuxSelectedIndex > 0 Then      'If the channel is in use.

                'Deletes the leading 'frm_' from the Formname and writes the name of the Formname that uses the channel in the var.
                If sParentFORMName.StartsWith("frm_") Then
                    ' The owner key is the form name without "frm_". For example, "frm_Rectifier"
                    ' is stored as "Rectifier". Other modules compare against this key.
                    FriendGlobal_strctDataLogger(iMuxControlNumber).sDLChannelInUseByThisForm = sParentFORMName.Substring(4, sParentFORMName.Length - 4)
                Else
                    ' Without the "frm_" prefix, the owner key runs up to "Module No.:" plus 13
                    ' characters, which keeps the two characters after the 11-character marker.
                    ' For example, "USM Module No.:07 x" gives "USM Module No.:07". If the marker
                    ' is missing, IndexOf is -1 and the first 12 characters are taken, and a
                    ' shorter name throws.
                    FriendGlobal_strctDataLogger(iMuxControlNumber).sDLChannelInUseByThisForm = sParentFORMName.Substring(0, sParentFORMName.IndexOf("Module No.:") + 13)
                End If

                'The dataloggerchannel is now in use use.
                FriendGlobal_strctDataLogger(iMuxControlNumber).bDLChannelInUse = True

                'Writes the channel (Plausability...) name into the var
                FriendGlobal_strctDataLogger(iMuxControlNumber).sDLCurrentChannelName = CType(Me.Controls(refMxCtrl.Name), ACU_Controls.MuxControl).psMuxSelectedItem

            Else        'If the channel is not in use.


                'Checks if the datalogger was in use by this form.
                If FriendGlobal_strctDataLogger(iMuxControlNumber).bDLChannelInUse = True _
                And ((sParentFORMName.IndexOf("Module No.:") + 13 <= sParentFORMName.Length AndAlso FriendGlobal_strctDataLogger(iMuxControlNumber).sDLChannelInUseByThisForm = sParentFORMName.Substring(0, sParentFORMName.IndexOf("Module No.:") + 13)) _
                Or FriendGlobal_strctDataLogger(iMuxControlNumber).sDLChannelInUseByThisForm = sParentFORMName.Substring(4, sParentFORMName.Length - 4)) Then    'It was in use by this form.

                    'Sets the channel to a free channel.
                    FriendGlobal_strctDataLogger(iMuxControlNumber).bDLChannelInUse = False                'Channel is canceled.
                    ' All fields are cleared so that other modules see the channel as free and
                    ' show no stale name, value or unit.
                    FriendGlobal_strctDataLogger(iMuxControlNumber).sDLChannelInUseByThisForm = ""         'delets the 'description'.
                    FriendGlobal_strctDataLogger(iMuxControlNumber).sDLCurrentChannelName = ""
                    FriendGlobal_strctDataLogger(iMuxControlNumber).dDLCurrentChannelValue = 0
                    FriendGlobal_strctDataLogger(iMuxControlNumber).sDLChannelUnit = ""

                End If

            End If

        Catch ex As Exception
            ' Errors are only shown. The neighbour update below still runs.
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_DataLogger - DataLoggerMuxChanged", ShowMessage.ShowMsgImage.Info)
        End Try

        'Neighthour (other uc's in the module) are to inform to uppdate theire 'plstDataLoggerEntrys'.
        mod_Events_Send_ucDataLoggerMuxControlSelectionChanged_To_frmDataLogger(Nothing, EventArgs.Empty)

    End Sub


    ''' <summary>
    ''' This is called from Dispose unless the application is terminating.
    ''' </summary>
    Friend Sub IfParentFormIsClosedRemoveItFromDataLoggerChannelSelectors()

        'Versucht den Str. der Parentform ohne 'frm_' und ohne 'Module No.:.... ' zu ermitteln.

        'Wenn die Form bereits initialisiert wurde.
        Try
            If Not sParentFORMName = String.Empty Then
                Dim sChannelUsedByForm As String

                ' The key is built the same way as the stored owner key, so the two can be
                ' compared. The Contains check keeps IndexOf from returning -1 here.
                If sParentFORMName.Contains("Module No.:") Then
                    sChannelUsedByForm = sParentFORMName.Substring(0, sParentFORMName.IndexOf("Module No.:") + 13)
                Else
                    sChannelUsedByForm = sParentFORMName.Substring(4, sParentFORMName.Length - 4)
                End If

                For i As Integer = 1 To 20              'From 1 bis 20

                    'If the channels used if the formname is contained in the channeldescriptivename.
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse = True Then

                        'Versucht den Str. im 'FriendGlobal_strctDataLogger(iMuxControlNummer).sDLChannelInUseByThisForm' ohne 'Module No.:....' zu ermitteln.
                        Dim sDLName As String

                        ' Stored owner keys are cut down the same way before they are compared.
                        If FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm.Contains("Module No.:") Then
                            sDLName = FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm.Substring(0, FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm.IndexOf("Module No.:") + 13)
                        Else
                            sDLName = FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm
                        End If

                        'Vergeicht den Str. der Parentform mit dem Str. im 'FriendGlobal_strctDataLogger(iMuxControlNummer).sDLChannelInUseByThisForm'.
                        If sDLName = sChannelUsedByForm Then
                            ' Each channel owned by this form goes back to index 0, the "not in
                            ' use" entry.
                            TryCast(Me.Controls("mxctrl_DataLogger" & i.ToString("00")) _
                                  , ACU_Controls.MuxControl).piMuxSelectedIndex = 0
                        End If

                    End If

                Next

            End If

        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_DataLogger - IfParentFormIsClosedRemoteFromDataLoggerChannelSelector", ShowMessage.ShowMsgImage.Info)
        End Try


    End Sub


    ''' <summary>
    ''' This runs in every open instance whenever any instance sends the selection-changed event. It
    ''' locks the channels that other forms own and marks the ones this form owns.
    ''' </summary>
    Friend Sub CheckIfDataLoggerChannelAlreadyUsedByOtherModule(ByVal sender As Object, ByVal e As EventArgs)

        ' Both key forms are built for every channel when the name is long enough for them. A form
        ' name shorter than 4 characters makes Substring throw. The remaining
        ' channels are then left unchanged.
        Try


            'Checks if there is a parentform that is going to work with the uc.
            If Not sParentFORMName = String.Empty Then

                'Checks all DataLoggerChannels.
                For i As Integer = 1 To 20

                    'If the channel is in use but from another module, disables the MuxControl and signals it on the modChBoxText.
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse _
                    And (sParentFORMName.IndexOf("Module No.:") + 13 > sParentFORMName.Length OrElse FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm <> sParentFORMName.Substring(0, sParentFORMName.IndexOf("Module No.:") + 13)) _
                    And FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm <> sParentFORMName.Substring(4, sParentFORMName.Length - 4) Then

                        'Disables the control.
                        CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).Enabled = False

                        'Sets the chBoxText and the modText on the MuxControl according to the channelState in the ram.
                        CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).pbchk_ExpandControl = False
                        ' The owner's selected signal name is shown in place of the disabled
                        ' selector's own text.
                        CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).psUserDefindedMarkingForchk_ExpandControl_Text = FriendGlobal_strctDataLogger(i).sDLCurrentChannelName               'Writes the State of the muxIndex to the control.
                        CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).pbUseUserDefindedMarkingForchk_ExpandControl_Text = True

                        'Neighthours are to adopt if they are initialized.
                        If FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm.IndexOf("USI No.:") > 1 Then       'Type is of Usmodule + USI number which needs to be seperated for the 'Other' field.
                            ' The module type ends 3 characters before "USI No.:". For example,
                            ' "USM - USI No.:…" gives "USM". The test above requires the marker to
                            ' start at position 2 or later.
                            Dim strType As String = FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm.Substring(0, FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm.IndexOf("USI No.:") - 3)
                            ' This takes exactly 26 characters starting at "USI No.:". A shorter
                            ' remainder throws.
                            Dim strUSINo As String = FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm.Substring(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm.IndexOf("USI No.:"), 26)

                            ' Two line breaks come before the owner text, and type and USI number
                            ' go on separate lines.
                            CType(Me.Controls("lbl_mxctrl_DataLogger" & i.ToString("00")), Label).Text = vbCrLf & vbCrLf & strType & vbCrLf & strUSINo
                        Else        'Channel chould contain 'Module No.:' => ('Module No.:' = 13 characters.
                            CType(Me.Controls("lbl_mxctrl_DataLogger" & i.ToString("00")), Label).Text = vbCrLf & vbCrLf & FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm
                        End If

                        ' This colour marks a channel that belongs to another module.
                        CType(Me.Controls("lbl_mxctrl_DataLogger" & i.ToString("00")), Label).BackColor = ProjectWideConstants.cColorBackChanged

                    Else
                        'Ensures that the biderectionall changes to the Datalogger channels is enabled.
                        CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).pbUseUserDefindedMarkingForchk_ExpandControl_Text = False

                        'Enables the control.
                        CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl).Enabled = True

                        'If it was in use by this form.
                        If FriendGlobal_strctDataLogger(i).bDLChannelInUse _
                        And ((sParentFORMName.IndexOf("Module No.:") + 13 <= sParentFORMName.Length AndAlso FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm = sParentFORMName.Substring(0, sParentFORMName.IndexOf("Module No.:") + 13)) _
                        Or FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm = sParentFORMName.Substring(4, sParentFORMName.Length - 4)) Then
                            ' The channel belongs to this form, so it stays editable and is marked
                            ' green.
                            CType(Me.Controls("lbl_mxctrl_DataLogger" & i.ToString("00")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                            CType(Me.Controls("lbl_mxctrl_DataLogger" & i.ToString("00")), Label).Text = vbCrLf & vbCrLf & "This channel is used by this module."
                        Else
                            ' A free channel gets its label reset.
                            CType(Me.Controls("lbl_mxctrl_DataLogger" & i.ToString("00")), Label).BackColor = SystemColors.Control
                            CType(Me.Controls("lbl_mxctrl_DataLogger" & i.ToString("00")), Label).Text = ""
                        End If

                    End If

                Next

            End If

        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_DataLogger - CheckIfDataLoggerChannelAlreadyUsedByOtherModule", ShowMessage.ShowMsgImage.Info)
        End Try

    End Sub


#End Region


#End Region


End Class
End Namespace
