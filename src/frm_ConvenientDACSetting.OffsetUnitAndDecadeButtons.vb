' Up/down buttons for the four offset DAC columns and the gain DAC columns step a value that is
' shown as one digit per text box. The handlers treat those digits as a decimal number and carry
' or borrow between positions. Every handler reads the column number from the last character of
' the clicked control's name and builds that column's text box names from it, so all controls must
' follow one naming scheme. Offset values keep their sign in a separate box that holds "-" or not,
' step the magnitude, stop at a decade digit of 1, and hand a borrow past a zero decade to
' ComplementFromTen_OffsetDAC. Gain values have no sign and wrap their unit digit between 0 and 1,
' and their digit boxes all feed one TextChanged handler that reformats the text and raises
' evtConvenientDACSettingValueChanged once bFormCompletelyLoaded and bTBOInizialisationDone are
' both True.
Namespace Power_Config_Advanced
Partial Public Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    ' Global event raised if one of the DAC value has changed

    ' Global variable flags if form is loaded

    Private Sub btn_FirstDecimalPlaceDown_OffsetDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FirstDecimalPlaceDown_OffsetDAC1.Click, btn_FirstDecimalPlaceDown_OffsetDAC2.Click, btn_FirstDecimalPlaceDown_OffsetDAC3.Click, btn_FirstDecimalPlaceDown_OffsetDAC4.Click
        ' Handles the first-decimal down button of all four offset columns and lowers the signed
        ' value by one tenth, so a negative value gains magnitude. Example: 1.0xxx becomes 0.9xxx,
        ' and -9.9xxx becomes -10.0xxx.
        Dim curButton As Button
        Dim curDACColumn As String
        ' sender is put into a Button variable without a cast; this holds because only button
        ' Click events are wired to this handler.
        curButton = sender
        ' mod_Functions_StringRight with 1 gives the last character of the button name, e.g. "3"
        ' for btn_FirstDecimalPlaceDown_OffsetDAC3. It is appended to every text box name below,
        ' so button and text box suffixes must match.
        curDACColumn = mod_Functions_StringRight(curButton.Name, 1)

        'If all values are zero, set the sign to minus
        If (CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0") Then
            ' Marking zero as negative before the sign test sends it into the magnitude-increasing
            ' branch below, so zero stepped down becomes -0.1000 instead of borrowing below zero.
            ' The test compares exact strings, so a box holding "00" or nothing does not count as
            ' zero.
            CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text = "-"
        End If

        'Handle the sign
        If CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text <> "-" Then
            'Positive values
            If Convert.ToInt32(CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                'Change the signs 
                CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = 9.ToString
                ' The first decimal was 0 and is now 9, so one unit is borrowed; the unit digit
                ' gets the same test, and a zero unit passes the borrow on to the decade.
                ' Convert.ToInt32 throws a FormatException if a digit box holds non-numeric or
                ' empty text, so every box must hold a digit.
                If Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                    'Change the signs 
                    CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = 9.ToString
                    If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                        ' The borrow has run past a zero decade, with unit and first decimal
                        ' already set to 9, and the result is left to ComplementFromTen_OffsetDAC.
                        ' This is reached, for example, from 0.0500, where the all-zero test above
                        ' did not apply.
                        ComplementFromTen_OffsetDAC(curDACColumn)
                    Else
                        ' The borrow is taken from the decade, e.g. 10.0xxx becomes 9.9xxx.
                        CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
                    End If
                Else
                    CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
                End If
            Else
                ' No borrow is needed, so only the first decimal changes, e.g. 3.5xxx becomes
                ' 3.4xxx.
                CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
            End If
        Else
            'Negative values
            If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) <> 1 Then
                ' A negative value gains one tenth of magnitude only while the decade digit is not
                ' 1. Once the decade is 1 the press changes nothing, e.g. -10.0000 stays as it is.
                If Convert.ToInt32(CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text) = 9 Then
                    'Change the signs 
                    CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = 0.ToString
                    ' The first decimal wrapped from 9 to 0, so one is carried into the unit
                    ' digit, and a unit of 9 carries on into the decade.
                    If Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) = 9 Then
                        'Change the signs 
                        CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = 0.ToString
                        If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 1 Then
                            ' Assigning the decade its own text leaves it unchanged, so the decade
                            ' is not raised above 1 on this path.
                            CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text 'Do not change the digit if it is the highest allowed 
                        Else
                            CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                        End If
                    Else
                        CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                    End If
                Else
                    ' Without a carry only the first decimal rises, e.g. -2.3xxx becomes -2.4xxx.
                    CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raises the signed offset value by one unit. A positive value gains a unit with carry into
    ''' the decade, and a negative value loses a unit of magnitude with borrow. Example: 9.5000
    ''' becomes 10.5000, and -1.0000 becomes 0.0000 with its sign cleared.
    ''' </summary>
    Private Sub btn_UnitPositonUp_OffsetDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UnitPositionUp_OffsetDAC1.Click, btn_UnitPositionUp_OffsetDAC2.Click, btn_UnitPositionUp_OffsetDAC3.Click, btn_UnitPositionUp_OffsetDAC4.Click
        Dim curButton As Button
        Dim curDACColumn As String
        curButton = sender
        ' Same column lookup as the other handlers: the last character of the button name selects
        ' the text boxes.
        curDACColumn = mod_Functions_StringRight(curButton.Name, 1)

        'Handle the sign
        If CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text <> "-" Then
            'positive values
            If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) <> 1 Then
                ' This is reached only while the decade is not 1, so a positive value with decade
                ' 1 is not raised at all, e.g. 12.0000 stays 12.0000.
                If Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) = 9 Then
                    'Change the signs 
                    CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = 0.ToString
                    If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 1 Then
                        CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text 'Do not change the digit if it is the highest allowed 
                    Else
                        ' The carry reaches the decade, e.g. 9.5000 becomes 10.5000.
                        CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                    End If
                Else
                    ' No carry is needed, e.g. 3.2000 becomes 4.2000.
                    CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                End If
            End If
        Else
            'negative values 
            If Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                'Change the signs 
                CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = 9.ToString
                If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                    ' The borrow has passed a zero decade, e.g. from -0.5000, so with the unit
                    ' already set to 9 the result is handed to ComplementFromTen_OffsetDAC.
                    ComplementFromTen_OffsetDAC(curDACColumn)
                Else
                    CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
                End If
            Else
                ' No borrow is needed, so the magnitude shrinks by one unit, e.g. -3.2000 becomes
                ' -2.2000.
                CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
            End If

            'If all values are zero, clear the sign
            If (CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0") Then
                ' Clearing the sign once every digit is zero keeps zero unsigned. The next down
                ' press then sees an all-zero value and sets the sign itself, instead of stepping
                ' a "-0" as a negative magnitude. The check sits in the negative branch, where the
                ' step shrinks the magnitude toward zero.
                CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text = ""
            End If

        End If
    End Sub

    ''' <summary>
    ''' Lowers the signed offset value by one unit and follows the first-decimal down handler one
    ''' position higher. Zero becomes -1.0000, 10.5000 becomes 9.5000, and a negative value gains a
    ''' unit of magnitude until its decade reaches 1.
    ''' </summary>
    Private Sub btn_UnitPositionDown_OffsetDAC1x_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UnitPositionDown_OffsetDAC1.Click, btn_UnitPositionDown_OffsetDAC2.Click, btn_UnitPositionDown_OffsetDAC3.Click, btn_UnitPositionDown_OffsetDAC4.Click
        Dim curButton As Button
        Dim curDACColumn As String
        curButton = sender
        ' The column digit comes from the end of the button name, as in the other handlers.
        curDACColumn = mod_Functions_StringRight(curButton.Name, 1)

        'If all values are zero, set the sign to minus
        If (CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0") Then
            ' Setting the sign here turns a press at zero into a magnitude increase in the
            ' negative branch below, giving -1.0000.
            CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text = "-"
        End If

        'Handle the sign
        If CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text <> "-" Then
            'positive values
            If Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                'Change the signs 
                CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = 9.ToString
                If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                    ' The unit was 0 and is now 9, and a zero decade too means the step goes below
                    ' zero, e.g. from 0.3000. ComplementFromTen_OffsetDAC takes over from here.
                    ComplementFromTen_OffsetDAC(curDACColumn)
                Else
                    ' The borrow comes from the decade, e.g. 10.5000 becomes 9.5000.
                    CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
                End If
            Else
                CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
            End If
        Else
            'Negative values
            If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) <> 1 Then
                ' A negative magnitude grows with carry, e.g. -9.0000 becomes -10.0000. With the
                ' decade at 1 the press changes nothing.
                If Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) = 9 Then
                    'Change the signs 
                    CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = 0.ToString
                    If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 1 Then
                        CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text
                    Else
                        CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                    End If
                Else
                    ' No carry is needed, e.g. -2.0000 becomes -3.0000.
                    CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Raises the signed value by ten. A positive value can only step its decade from 0 to 1. A
    ''' negative value drops one in the decade, e.g. -12.3000 becomes -2.3000, and a decade already
    ''' at 0 is left alone.
    ''' </summary>
    Private Sub btn_DecadeUp_OffsetDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DecadeUp_OffsetDAC1.Click, btn_DecadeUp_OffsetDAC2.Click, btn_DecadeUp_OffsetDAC3.Click, btn_DecadeUp_OffsetDAC4.Click
        Dim curButton As Button
        Dim curDACColumn As String
        curButton = sender
        curDACColumn = mod_Functions_StringRight(curButton.Name, 1)

        'Handle the sign
        If CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text <> "-" Then
            'positive values
            If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) <> 1 Then
                If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 1 Then
                    CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text 'Do not change the digit if it is the highest allowed 
                Else
                    ' The decade steps up, e.g. 5.0000 becomes 15.0000. A positive value whose
                    ' decade is already 1 does not reach this point.
                    CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                End If
            End If
        Else
            'negative values
            If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                ' A negative value with decade 0 is smaller than ten in magnitude, so the decade
                ' is left as it is, e.g. -5.0000 stays -5.0000.
                CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text
            Else
                ' -12.3000 becomes -2.3000 here.
                CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
            End If

            'If all values are zero, set the sign to ""
            If (CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
            CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0") Then
                ' When the step lands on all zeros, e.g. from -10.0000, the sign is cleared so
                ' zero shows unsigned, matching the unit up handler.
                CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lowers the signed value by ten. Zero becomes -10.0000, and a positive value with decade 1
    ''' drops to decade 0, e.g. 12.5000 becomes 2.5000. A positive value below ten, e.g. 5.0000, is
    ''' left unchanged, and a negative value gains ten only while its decade is not 1.
    ''' </summary>
    Private Sub btn_DecadeDown_OffsetDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DecadeDown_OffsetDAC1.Click, btn_DecadeDown_OffsetDAC2.Click, btn_DecadeDown_OffsetDAC3.Click, btn_DecadeDown_OffsetDAC4.Click
        Dim curButton As Button
        Dim curDACColumn As String
        curButton = sender
        curDACColumn = mod_Functions_StringRight(curButton.Name, 1)

        'If all values are zero, set the sign to "-"
        If (CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_UnitPosition_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_FirstDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_SecondDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_ThirdDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0" And _
        CType(Controls.Item("tbo_FourthDecimalPlace_OffsetDAC" & curDACColumn), TextBox).Text = "0") Then
            ' As in the other down handlers, zero is marked negative so the negative branch grows
            ' it to -10.0000.
            CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text = "-"
        End If

        'Handle the sign
        If CType(Controls.Item("tbo_Sign_OffsetDAC" & curDACColumn), TextBox).Text <> "-" Then
            'positive voltages
            If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 0 Then
                ' A positive value with decade 0 keeps its decade, so this press never crosses
                ' zero and nothing changes.
                CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text
            Else
                ' 12.5000 becomes 2.5000.
                CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) - 1).ToString
            End If
        Else
            'Negative values
            If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) <> 1 Then
                If Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) = 1 Then
                    CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text
                Else
                    ' A negative value gains ten of magnitude, e.g. -5.0000 becomes -15.0000. A
                    ' decade of 1 is excluded by the outer test, so -15.0000 stays as it is.
                    CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_Decade_OffsetDAC" & curDACColumn), TextBox).Text) + 1).ToString
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shared TextChanged handler for the unit and four decimal boxes of all four gain columns.
    ''' Every change runs through it, whether typed or set by the step buttons below. While either
    ''' flag is False, text is accepted as it stands, with no formatting and no event.
    ''' </summary>
    Private Sub tbo_UnitPosition_AndOr_nDecimalGainDACx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                tbo_UnitPosition_GainDAC1.TextChanged, tbo_UnitPosition_GainDAC2.TextChanged, tbo_UnitPosition_GainDAC3.TextChanged, tbo_UnitPosition_GainDAC4.TextChanged, _
                tbo_FirstDecimalPlace_GainDAC1.TextChanged, tbo_FirstDecimalPlace_GainDAC2.TextChanged, tbo_FirstDecimalPlace_GainDAC3.TextChanged, tbo_FirstDecimalPlace_GainDAC4.TextChanged, _
                tbo_SecondDecimalPlace_GainDAC1.TextChanged, tbo_SecondDecimalPlace_GainDAC2.TextChanged, tbo_SecondDecimalPlace_GainDAC3.TextChanged, tbo_SecondDecimalPlace_GainDAC4.TextChanged, _
                tbo_ThirdDecimalPlace_GainDAC1.TextChanged, tbo_ThirdDecimalPlace_GainDAC2.TextChanged, tbo_ThirdDecimalPlace_GainDAC3.TextChanged, tbo_ThirdDecimalPlace_GainDAC4.TextChanged, _
                tbo_FourthDecimalPlace_GainDAC1.TextChanged, tbo_FourthDecimalPlace_GainDAC2.TextChanged, tbo_FourthDecimalPlace_GainDAC3.TextChanged, tbo_FourthDecimalPlace_GainDAC4.TextChanged


        Dim curInputTextBox As TextBox
        Dim stDACColumn As String
        Dim stDACName As String

        ' sender is the TextBox whose text changed; only text boxes are wired to this handler.
        curInputTextBox = sender
        stDACColumn = mod_Functions_StringRight(curInputTextBox.Name, 1)
        ' Taking all but the first four characters drops the "tbo_" prefix, e.g.
        ' tbo_FirstDecimalPlace_GainDAC2 gives FirstDecimalPlace_GainDAC2. This name goes into the
        ' message text and the label passed to the formatter.
        stDACName = mod_Functions_StringRight(curInputTextBox.Name, curInputTextBox.Name.Length - 4)

        ' The text is replaced with the result of mod_Strings_CheckAndFormatValue, called with 9
        ' and 0 and texts naming the field. If the result differs from the current text, the
        ' assignment raises TextChanged again and this handler runs once more before continuing.
        ' The event carries a ConvenientDACSettingArgs built from CreateListOfStrings and is
        ' raised for each box whose text changes, so a carry through several digits raises it
        ' several times.
        If bFormCompletelyLoaded = True And bTBOInizialisationDone = True Then
            'Special limit conditions
            curInputTextBox.Text = mod_Strings_CheckAndFormatValue(curInputTextBox.Text, 9, 0, "The " & stDACName & " value must not", "", "0", "DAC " & stDACName, False)

            'Raise the event
            RaiseEvent evtConvenientDACSettingValueChanged(Me, New ConvenientDACSettingArgs(CreateListOfStrings))
        End If

    End Sub

    ''' <summary>
    ''' Raises the gain value by one in the fourth decimal place, with carry through the higher
    ''' places. The unit digit wraps from 1 to 0 at the top, so 1.9999 becomes 0.0000, while 0.9999
    ''' becomes 1.0000. Each box written here fires the TextChanged handler above.
    ''' </summary>
    Private Sub btn_FourthDecimalPlaceUp_GainDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FourthDecimalPlaceUp_GainDAC1.Click, btn_FourthDecimalPlaceUp_GainDAC2.Click, btn_FourthDecimalPlaceUp_GainDAC3.Click, btn_FourthDecimalPlaceUp_GainDAC4.Click
        Dim curButton As Button
        Dim curDACColumn As String
        curButton = sender
        ' The column digit is the last character of the button name, e.g. "4" for
        ' btn_FourthDecimalPlaceUp_GainDAC4.
        curDACColumn = mod_Functions_StringRight(curButton.Name, 1)

        'Check if the precision location with 1000 is heigher than 9 (e.g. 9.9866V)
        'then change the next heigher precision position
        If Convert.ToInt32(CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) = 9 Then
            'Change the signs 
            CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = 0.ToString
            ' The fourth decimal wrapped from 9 to 0, so one is carried into the third, and each
            ' further 9 passes the carry up one more place.
            If Convert.ToInt32(CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) = 9 Then
                'Change the signs 
                CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = 0.ToString
                If Convert.ToInt32(CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) = 9 Then
                    'Change the signs 
                    CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = 0.ToString
                    If Convert.ToInt32(CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) = 9 Then
                        'Change the signs 
                        CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = 0.ToString
                        If Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_GainDAC" & curDACColumn), TextBox).Text) = 1 Then
                            ' A carry into a unit of 1 wraps it to 0 instead of producing 2,
                            ' keeping the unit digit at 0 or 1.
                            CType(Controls.Item("tbo_UnitPosition_GainDAC" & curDACColumn), TextBox).Text = 0.ToString
                        Else
                            ' A carry into a unit of 0 makes it 1, e.g. 0.9999 becomes 1.0000.
                            CType(Controls.Item("tbo_UnitPosition_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_GainDAC" & curDACColumn), TextBox).Text) + 1).ToString
                        End If
                    Else
                        CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) + 1).ToString
                    End If
                Else
                    CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) + 1).ToString
                End If
            Else
                CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) + 1).ToString
            End If
        Else
            ' No carry is needed, e.g. 1.2345 becomes 1.2346.
            CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) + 1).ToString
        End If

    End Sub

    ''' <summary>
    ''' Lowers the gain value by one in the fourth decimal place, with borrow through the higher
    ''' places. The unit digit wraps from 0 to 1 at the bottom, so 0.0000 becomes 1.9999, while
    ''' 1.0000 becomes 0.9999.
    ''' </summary>
    Private Sub btn_FourthDecimalPlaceDown_GainDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FourthDecimalPlaceDown_GainDAC1.Click, btn_FourthDecimalPlaceDown_GainDAC2.Click, btn_FourthDecimalPlaceDown_GainDAC3.Click, btn_FourthDecimalPlaceDown_GainDAC4.Click
        Dim curButton As Button
        Dim curDACColumn As String
        curButton = sender
        curDACColumn = mod_Functions_StringRight(curButton.Name, 1)

        'Check if the precision location with 1000 is lower than 0 (e.g. 1.0004V)
        'then change the next heigher precision position
        If Convert.ToInt32(CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) = 0 Then
            'Change the signs 
            CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = 9.ToString
            ' The fourth decimal wrapped from 0 to 9, so one is borrowed from the third, and each
            ' further 0 passes the borrow up one more place.
            If Convert.ToInt32(CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) = 0 Then
                'Change the signs 
                CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = 9.ToString
                If Convert.ToInt32(CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) = 0 Then
                    'Change the signs 
                    CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = 9.ToString
                    If Convert.ToInt32(CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) = 0 Then
                        'Change the signs 
                        CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = 9.ToString
                        If Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_GainDAC" & curDACColumn), TextBox).Text) = 0 Then
                            ' Borrowing from a zero unit wraps it to 1 instead of -1, keeping the
                            ' unit digit at 0 or 1.
                            CType(Controls.Item("tbo_UnitPosition_GainDAC" & curDACColumn), TextBox).Text = 1.ToString
                        Else
                            ' Borrowing from a unit of 1 leaves 0, e.g. 1.0000 becomes 0.9999.
                            CType(Controls.Item("tbo_UnitPosition_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_UnitPosition_GainDAC" & curDACColumn), TextBox).Text) - 1).ToString
                        End If
                    Else
                        CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_FirstDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) - 1).ToString
                    End If
                Else
                    CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_SecondDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) - 1).ToString
                End If
            Else
                CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_ThirdDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) - 1).ToString
            End If
        Else
            ' No borrow is needed, e.g. 1.0004 becomes 1.0003.
            CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & curDACColumn), TextBox).Text = (Convert.ToInt32(CType(Controls.Item("tbo_FourthDecimalPlace_GainDAC" & curDACColumn), TextBox).Text) - 1).ToString
        End If


    End Sub


End Class
End Namespace
