' Shows four offset values and four gain values as one digit per text box, so each value can be
' edited place by place, and reports them back as comma-decimal strings.
' Fill_NumberUpDown_Controls splits an eight-entry list into the boxes and keeps that list as the
' fallback, and CreateListOfStrings joins the boxes back into the same layout. The TextChanged
' handlers correct entries and raise evtConvenientDACSettingValueChanged only once both
' bFormCompletelyLoaded and bTBOInizialisationDone are true. bFormCompletelyLoaded is set at the
' end of Load and bTBOInizialisationDone at the end of filling, so filling the boxes raises no
' change events. When the user closes the form, evtConvenientDACSettingClose carries either the
' edited list or the original one.
Imports ShowMessage
Imports ShowMessage.ShowMessage
Imports System.Data.SqlClient
Imports System.Math
Imports ZedGraph
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Public Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads or writes the four connection description labels in DAC order 1 to 4. The setter needs
    ''' a list of at least four entries and ignores any entries after the fourth.
    ''' </summary>
    Friend Property puC_DACxConnections() As List(Of String)
        Get
            Dim sLst As New List(Of String) From {lbl_Desc_Connection_DAC1.Text, lbl_Desc_Connection_DAC2.Text, lbl_Desc_Connection_DAC3.Text, lbl_Desc_Connection_DAC4.Text}
            Return sLst
        End Get
        Set(ByVal lst As List(Of String))
            lbl_Desc_Connection_DAC1.Text = lst(0)
            lbl_Desc_Connection_DAC2.Text = lst(1)
            lbl_Desc_Connection_DAC3.Text = lst(2)
            lbl_Desc_Connection_DAC4.Text = lst(3)
        End Set
    End Property

    Friend Property FriendClass_uC_DAC1Connection As String
    Friend Property FriendClass_uC_DAC2Connection As String
    Friend Property FriendClass_uC_DAC3Connection As String
    Friend Property FriendClass_uC_DAC4Connection As String

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        chk_AutoAdoptChanges.Checked = True

        ' Set last, so the TextChanged handlers stay passive while Load applies the form's initial
        ' state. They also wait for bTBOInizialisationDone.
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user reports values. Application exit, task manager and Windows
        ' shutdown fall into empty cases and raise no event.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' With auto-adopt checked, the current box contents are rebuilt into the
                ' eight-string list. Otherwise the list given to Fill_NumberUpDown_Controls is
                ' sent back, which discards the edits.
                If chk_AutoAdoptChanges.Checked = True Then
                    Dim lstString As List(Of String) = CreateListOfStrings()
                    RaiseEvent evtConvenientDACSettingClose(Me, New ConvenientDACSettingArgs(lstString))
                Else
                    RaiseEvent evtConvenientDACSettingClose(Me, New ConvenientDACSettingArgs(lst_sBackUpOriginalValues))
                End If
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    ''' <summary>
    ''' Expects at least eight strings: entries 0 to 3 are the offsets for DAC1 to DAC4 and entries
    ''' 4 to 7 are the gains. Each string is split according to its length, and the character at the
    ''' separator position is skipped without being checked. A string of an unexpected length shows
    ''' an error and leaves that DAC's boxes as they were, and the loop continues.
    ''' Char.GetNumericValue gives -1 for a non-digit, which would then appear as "-1".
    ''' </summary>
    Public Sub Fill_NumberUpDown_Controls(ByVal sLst As List(Of String))      'Diese Funktion ist zur Füllung der Controls
        'First 4 Of all - the OffsetDACs
        lst_sBackUpOriginalValues = sLst

        Dim bBackUpArr() As Char
        For ii As Integer = 1 To 4
            bBackUpArr = sLst.Item(ii - 1).ToCharArray()

            ' Eight characters are read as sign, two integer digits, separator and four decimals.
            ' For example, "-12,3456" gives sign "-", decade 1, unit 2 and decimals 3, 4, 5, 6.
            ' The first character is not examined; the sign is set to "-" in every case.
            If bBackUpArr.Length = 8 Then
                CType(Controls.Item("tbo_Sign_OffsetDAC" & ii.ToString("0")), TextBox).Text = "-"
                ' The decade is set before the unit and the decimals. If it is 1, the Decade
                ' handler zeroes those boxes, and the assignments that follow write the parsed
                ' digits over them.
                CType(Controls.Item("tbo_Decade_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(1)).ToString
                CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(2)).ToString
                CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(4)).ToString
                CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(5)).ToString
                CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(6)).ToString
                CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(7)).ToString
            ElseIf bBackUpArr.Length = 7 Then
                ' Seven characters starting with "-" hold one integer digit, so "-2,3456" gives
                ' sign "-", decade 0, unit 2 and decimals 3 to 6.
                If bBackUpArr(0) = "-"c Then
                    CType(Controls.Item("tbo_Sign_OffsetDAC" & ii.ToString("0")), TextBox).Text = "-"
                    CType(Controls.Item("tbo_Decade_OffsetDAC" & ii.ToString("0")), TextBox).Text = "0"
                    CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(1)).ToString
                    CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(3)).ToString
                    CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(4)).ToString
                    CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(5)).ToString
                    CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(6)).ToString
                Else
                    CType(Controls.Item("tbo_Sign_OffsetDAC" & ii.ToString("0")), TextBox).Text = ""
                    CType(Controls.Item("tbo_Decade_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(0)).ToString
                    CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(1)).ToString
                    CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(3)).ToString
                    CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(4)).ToString
                    CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(5)).ToString
                    CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(6)).ToString
                End If
            ElseIf bBackUpArr.Length = 6 Then
                CType(Controls.Item("tbo_Sign_OffsetDAC" & ii.ToString("0")), TextBox).Text = ""
                CType(Controls.Item("tbo_Decade_OffsetDAC" & ii.ToString("0")), TextBox).Text = "0"
                CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(0)).ToString
                CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(2)).ToString
                CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(3)).ToString
                CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(4)).ToString
                CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & ii.ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(5)).ToString
            Else
                ShowMsg("Offset-Error", ShowMsgImage.Error_, "Error!", "Microsoft Sans Serif", 8)
            End If

        Next
        'And now the Gain-DACs
        For ii As Integer = 5 To 8
            ' Gains have only a unit digit and four decimals. ii - 4 maps list entries 5 to 8 onto
            ' the GainDAC1 to GainDAC4 boxes.
            bBackUpArr = sLst.Item(ii - 1).ToCharArray()

            ' Only the six-character form, such as "1,2345", is accepted. Any other length shows
            ' an error and leaves that gain's boxes unchanged.
            If bBackUpArr.Length = 6 Then
                CType(Controls.Item("tbo_UnitPosition_GainDAC" & (ii - 4).ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(0)).ToString
                CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & (ii - 4).ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(2)).ToString
                CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & (ii - 4).ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(3)).ToString
                CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & (ii - 4).ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(4)).ToString
                CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & (ii - 4).ToString("0")), TextBox).Text = Char.GetNumericValue(bBackUpArr(5)).ToString
            Else
                ShowMsg("GainError", ShowMsgImage.Error_, "Error", "Microsoft Sans Serif", 8)
            End If
        Next
        ' From here on, the TextChanged handlers validate and raise change events, provided Load
        ' has also finished.
        bTBOInizialisationDone = True
    End Sub

    ''' <summary>
    ''' Builds the eight-string list in the order Fill_NumberUpDown_Controls reads it: four offsets,
    ''' then four gains, with "," as separator. Each box contributes its text as it stands. An empty
    ''' digit box therefore shortens the string and shifts the digits into positions the fill method
    ''' would read differently.
    ''' </summary>
    Private Function CreateListOfStrings() As List(Of String)
        'And here I will get the List filled up:
        Dim sOffset_DAC1 As String = String.Empty
        ' Only an exact "-" produces a sign; an empty sign box gives a positive value. For
        ' example, sign "-", decade "0", unit "2" and decimals 3, 4, 5, 6 yield "-02,3456", which
        ' the fill method reads through its eight-character branch.
        If tbo_Sign_OffsetDAC1.Text = "-" Then sOffset_DAC1 = "-"
        sOffset_DAC1 &= tbo_Decade_OffsetDAC1.Text & tbo_UnitPosition_OffsetDAC1.Text & "," & tbo_FirstDecimalPlace_OffsetDAC1.Text & tbo_SecondDecimalPlace_OffsetDAC1.Text & tbo_ThirdDecimalPlace_OffsetDAC1.Text & tbo_FourthDecimalPlace_OffsetDAC1.Text
        Dim sOffset_DAC2 As String = String.Empty
        If tbo_Sign_OffsetDAC2.Text = "-" Then sOffset_DAC2 = "-"
        sOffset_DAC2 &= tbo_Decade_OffsetDAC2.Text & tbo_UnitPosition_OffsetDAC2.Text & "," & tbo_FirstDecimalPlace_OffsetDAC2.Text & tbo_SecondDecimalPlace_OffsetDAC2.Text & tbo_ThirdDecimalPlace_OffsetDAC2.Text & tbo_FourthDecimalPlace_OffsetDAC2.Text
        Dim sOffset_DAC3 As String = String.Empty
        If tbo_Sign_OffsetDAC3.Text = "-" Then sOffset_DAC3 = "-"
        sOffset_DAC3 &= tbo_Decade_OffsetDAC3.Text & tbo_UnitPosition_OffsetDAC3.Text & "," & tbo_FirstDecimalPlace_OffsetDAC3.Text & tbo_SecondDecimalPlace_OffsetDAC3.Text & tbo_ThirdDecimalPlace_OffsetDAC3.Text & tbo_FourthDecimalPlace_OffsetDAC3.Text
        Dim sOffset_DAC4 As String = String.Empty
        If tbo_Sign_OffsetDAC4.Text = "-" Then sOffset_DAC4 = "-"
        sOffset_DAC4 &= tbo_Decade_OffsetDAC4.Text & tbo_UnitPosition_OffsetDAC4.Text & "," & tbo_FirstDecimalPlace_OffsetDAC4.Text & tbo_SecondDecimalPlace_OffsetDAC4.Text & tbo_ThirdDecimalPlace_OffsetDAC4.Text & tbo_FourthDecimalPlace_OffsetDAC4.Text
        ' Gain strings have no sign or decade, so unit "1" with decimals 2, 3, 4, 5 gives
        ' "1,2345".
        Dim sGain_DAC1 As String = tbo_UnitPosition_GainDAC1.Text & "," & tbo_FirstDecimalPlace_GainDAC1.Text & tbo_SecondDecimalPlace_GainDAC1.Text & tbo_ThirdDecimalPlace_GainDAC1.Text & tbo_FourthDecimalPlace_GainDAC1.Text
        Dim sGain_DAC2 As String = tbo_UnitPosition_GainDAC2.Text & "," & tbo_FirstDecimalPlace_GainDAC2.Text & tbo_SecondDecimalPlace_GainDAC2.Text & tbo_ThirdDecimalPlace_GainDAC2.Text & tbo_FourthDecimalPlace_GainDAC2.Text
        Dim sGain_DAC3 As String = tbo_UnitPosition_GainDAC3.Text & "," & tbo_FirstDecimalPlace_GainDAC3.Text & tbo_SecondDecimalPlace_GainDAC3.Text & tbo_ThirdDecimalPlace_GainDAC3.Text & tbo_FourthDecimalPlace_GainDAC3.Text
        Dim sGain_DAC4 As String = tbo_UnitPosition_GainDAC4.Text & "," & tbo_FirstDecimalPlace_GainDAC4.Text & tbo_SecondDecimalPlace_GainDAC4.Text & tbo_ThirdDecimalPlace_GainDAC4.Text & tbo_FourthDecimalPlace_GainDAC4.Text

        Return New List(Of String) From {sOffset_DAC1, sOffset_DAC2, sOffset_DAC3, sOffset_DAC4, sGain_DAC1, sGain_DAC2, sGain_DAC3, sGain_DAC4}
    End Function

    ''' <summary>
    ''' After correction, the box holds either "-" or nothing. Changing tbo.Text here fires this
    ''' handler again. A cleared entry can therefore raise the change event twice: once from the
    ''' nested call and once from this one.
    ''' </summary>
    Private Sub tbo_Sign_OffsetDACx_TextChanged(sender As Object, e As EventArgs) Handles tbo_Sign_OffsetDAC1.TextChanged, tbo_Sign_OffsetDAC2.TextChanged, tbo_Sign_OffsetDAC3.TextChanged, tbo_Sign_OffsetDAC4.TextChanged
        'This works also for non - offset_DACs
        Dim tbo As TextBox = DirectCast(sender, TextBox)

        Dim sb As String = mod_Functions_StringRight(tbo.Name, 1)
        Dim sDacName As String = mod_Functions_StringRight(tbo.Name, (tbo.Name.Length - 4))  ' z.B.: tbo_xxxx...    "x_x" soll ja erhalten bleiben; die "tbo_" sollen vorne weg

        If bFormCompletelyLoaded And bTBOInizialisationDone Then
            ' Anything other than "-", "+", a single space or an empty text is reported and
            ' cleared.
            If tbo.Text <> "-" And tbo.Text <> "+" And tbo.Text <> " " And tbo.Text <> String.Empty Then
                ShowMsg("Only the characters """ & "t" & """, " & " " & """-" & """ or " & """ " & """ are allowed in this field!", ShowMsgImage.Error_, sDacName, "Microsoft Sans Serif", 8)
                tbo.Text = String.Empty
            End If

            ' "+" and any text containing a space are cleared without a message, so a positive
            ' value is kept as an empty sign.
            If tbo.Text = "+" Or tbo.Text.Contains(" ") Then tbo.Text = String.Empty

            ' Subscribers receive the whole list rebuilt from every box, not only the changed
            ' value.
            RaiseEvent evtConvenientDACSettingValueChanged(Me, New ConvenientDACSettingArgs(CreateListOfStrings))
        End If
    End Sub

    ''' <summary>
    ''' Handles the tens digit of an offset. The check-and-format call and the change event run only
    ''' once both flags are set. The decade-of-1 check below runs on every change, including the
    ''' changes made by Fill_NumberUpDown_Controls.
    ''' </summary>
    Private Sub tbo_Decade_OffsetDACx_TextChanged(sender As Object, e As EventArgs) Handles tbo_Decade_OffsetDAC1.TextChanged, tbo_Decade_OffsetDAC2.TextChanged, tbo_Decade_OffsetDAC3.TextChanged, tbo_Decade_OffsetDAC4.TextChanged
        'This works also for non - offset_DACs
        Dim tbo As TextBox = DirectCast(sender, TextBox)

        ' sb is appended to the box names below to reach the other boxes of the same offset.
        Dim sb As String = mod_Functions_StringRight(tbo.Name, 1)
        Dim sDacName As String = mod_Functions_StringRight(tbo.Name, (tbo.Name.Length - 4))  ' z.B.: tbo_xxxx...    "x_x" soll ja erhalten bleiben; die "tbo_" sollen vorne weg

        If bFormCompletelyLoaded And bTBOInizialisationDone Then
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 1, 0, "The " & sDacName & " value must not", String.Empty, "0", "DAC " & sDacName, False)

            RaiseEvent evtConvenientDACSettingValueChanged(Me, New ConvenientDACSettingArgs(CreateListOfStrings))
        End If

        ' A decade of 1 forces the unit and all four decimals to 0, so "12,3456" turns into
        ' "10,0000". Convert.ToInt32 needs the text to be an integer string; an empty or
        ' non-numeric text throws an exception here. Each zeroing assignment fires the unit and
        ' decimal handler, which raises its own change event once both flags are set.
        If Convert.ToInt32(tbo.Text) = 1 Or Convert.ToInt32(tbo.Text) = 1 Then
            CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & sb), TextBox).Text = "0"
            CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & sb), TextBox).Text = "0"
            CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & sb), TextBox).Text = "0"
            CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & sb), TextBox).Text = "0"
            CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & sb), TextBox).Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Shared by the unit digit and the four decimal digits of all four offsets. Once both flags
    ''' are set, the text is passed through mod_Strings_CheckAndFormatValue and replaced by the
    ''' result. The full list is then raised as a change event.
    ''' </summary>
    Private Sub tbo_UnitPosition_AndOr_nDecimalOffsetDACx_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_UnitPosition_OffsetDAC1.TextChanged, tbo_FirstDecimalPlace_OffsetDAC1.TextChanged, tbo_SecondDecimalPlace_OffsetDAC1.TextChanged, tbo_ThirdDecimalPlace_OffsetDAC1.TextChanged, tbo_FourthDecimalPlace_OffsetDAC1.TextChanged, tbo_UnitPosition_OffsetDAC2.TextChanged, tbo_FirstDecimalPlace_OffsetDAC2.TextChanged, tbo_SecondDecimalPlace_OffsetDAC2.TextChanged, tbo_ThirdDecimalPlace_OffsetDAC2.TextChanged, tbo_FourthDecimalPlace_OffsetDAC2.TextChanged, tbo_UnitPosition_OffsetDAC3.TextChanged, tbo_FirstDecimalPlace_OffsetDAC3.TextChanged, tbo_SecondDecimalPlace_OffsetDAC3.TextChanged, tbo_ThirdDecimalPlace_OffsetDAC3.TextChanged, tbo_FourthDecimalPlace_OffsetDAC3.TextChanged, tbo_UnitPosition_OffsetDAC4.TextChanged, tbo_FirstDecimalPlace_OffsetDAC4.TextChanged, tbo_SecondDecimalPlace_OffsetDAC4.TextChanged, tbo_ThirdDecimalPlace_OffsetDAC4.TextChanged, tbo_FourthDecimalPlace_OffsetDAC4.TextChanged
        'This works also for non - offset_DACs
        Dim tbo As TextBox = DirectCast(sender, TextBox)

        Dim sDacName As String = mod_Functions_StringRight(tbo.Name, (tbo.Name.Length - 4))  ' z.B.: tbo_xxxx...    "x_x" soll ja erhalten bleiben; die "tbo_" sollen vorne weg

        If bFormCompletelyLoaded And bTBOInizialisationDone Then
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 9, 0, "The " & sDacName & " value must not", String.Empty, "0", "DAC " & sDacName, False)

            RaiseEvent evtConvenientDACSettingValueChanged(Me, New ConvenientDACSettingArgs(CreateListOfStrings))
        End If
    End Sub
End Class
End Namespace
