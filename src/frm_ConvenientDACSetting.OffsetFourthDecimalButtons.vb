Imports System.IO.Ports

Namespace Power_Config_Advanced
Partial Public Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps one channel up by 0.0001. A value is a sign box plus six digit boxes (tens, ones, then
    ''' four decimals), so stepping up grows a positive magnitude but shrinks a negative one.
    ''' </summary>
    Private Sub btn_FourthDecimalPlaceUp_OffsetDACx_Click(sender As Object, e As EventArgs) Handles btn_FourthDecimalPlaceUp_OffsetDAC4.Click, btn_FourthDecimalPlaceUp_OffsetDAC3.Click, btn_FourthDecimalPlaceUp_OffsetDAC2.Click, btn_FourthDecimalPlaceUp_OffsetDAC1.Click
        ' All four channel buttons share this handler, and the cast throws if the sender is not a
        ' Button.
        Dim _btn As Button = CType(sender, Button)
        ' The key taken from the button name picks that channel's boxes, so each button and its
        ' textboxes must end in the same channel digit.
        Dim SelectedDAC As String = mod_Functions_StringRight(_btn.Name, 1)
        ' Only "-" marks a negative value; an empty sign, or any other text, takes the positive
        ' path.
        If CType(Controls("tbo_Sign_OffsetDAC" & SelectedDAC), TextBox).Text <> "-" Then
            ' Positive cap: once the tens digit is 1, clicks are ignored. So 9.9999 steps to
            ' 10.0000, and the next click does nothing.
            If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) <> 1 Then
                ' Carry chain: a place at 9 wraps to 0 and passes one to its left, e.g. 1.2999
                ' becomes 1.3000. Every digit box must hold text Convert.ToInt32 can parse,
                ' because an empty box throws FormatException.
                If Convert.ToInt32(CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                    ' The fourth place is set to 0 before the third is read, so each level writes
                    ' its own digit and then decides whether the carry goes further. Only the
                    ' first place from the right that is not 9 gets the +1. For example, 1.2999
                    ' sets the fourth, third and second places to 0, and the first decimal, 2,
                    ' becomes 3.
                    CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                    ' The third place is read only after the fourth has wrapped, so a carry moves
                    ' left one place at a time and no digit is read twice.
                    If Convert.ToInt32(CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                        CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                        If Convert.ToInt32(CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                            CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                            If Convert.ToInt32(CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                                CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                                If Convert.ToInt32(CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                                    ' The carry reaches the tens digit only when all five lower
                                    ' places were 9. For example, 9.9999 writes 0 into the ones
                                    ' and four decimals, and the tens digit then goes from 0 to 1,
                                    ' giving 10.0000. That value trips the positive cap on the
                                    ' next click.
                                    CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                                    If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) = 1 Then
                                        CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text
                                    Else
                                        ' This mixes TryCast with CType. For a missing name,
                                        ' Controls returns Nothing, and reading Text then throws
                                        ' NullReferenceException in either form. The string
                                        ' indexer of the form's ControlCollection searches only
                                        ' its direct children, so every digit box must sit on the
                                        ' form itself and not inside a panel or group box.
                                        CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                                    End If
                                Else
                                    ' The ones digit takes the carry when it is below 9. For
                                    ' example, 3.9999 becomes 4.0000, and the tens digit is not
                                    ' touched.
                                    CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                                End If
                            Else
                                ' The first decimal takes the carry when the second, third and
                                ' fourth were all 9, e.g. 1.2999 becomes 1.3000.
                                CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                            End If
                        Else
                            ' The second decimal takes the carry when only the two places to its
                            ' right were 9, e.g. 1.2399 becomes 1.2400.
                            CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                        End If
                    Else
                        ' The third decimal takes the carry when only the fourth was 9, e.g.
                        ' 1.2349 becomes 1.2350.
                        CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                    End If
                Else
                    ' This is the case with no carry, e.g. 1.2345 becomes 1.2346. Each write is an
                    ' Integer turned into text, so a box holds a single digit "0" to "9" with no
                    ' padding. The "0" text tests used for the sign depend on that form.
                    CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                End If
            End If
        Else
            ' For a negative value, up means a smaller magnitude, so this borrows: a place at 0
            ' becomes 9 and takes one from its left, e.g. -1.3000 becomes -1.2999.
            If Convert.ToInt32(CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                ' The fourth place at 0 becomes 9 before the borrow moves left. For example,
                ' -1.3000 sets the fourth, third and second places to 9, and the first decimal
                ' goes from 3 to 2, giving -1.2999.
                CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                ' As on the positive side, each place is read only after the place to its right
                ' has been rewritten, so the borrow stops at the first nonzero place from the
                ' right.
                If Convert.ToInt32(CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                    CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                    If Convert.ToInt32(CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                        CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                        If Convert.ToInt32(CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                            CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                            If Convert.ToInt32(CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                                ' The ones digit at 0 becomes 9, and the borrow is taken from
                                ' tens. For example, -10.0000 becomes -9.9999, because tens goes
                                ' from 1 to 0 and every place below it becomes 9.
                                CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                                If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                                    CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text
                                Else
                                    ' The tens digit gives up one, and this happens only when all
                                    ' five lower places were 0.
                                    CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                                End If
                            Else
                                ' The ones digit takes the borrow when it is above 0, e.g. -5.0000
                                ' becomes -4.9999.
                                CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                            End If
                        Else
                            ' The first decimal takes the borrow, e.g. -1.3000 becomes -1.2999.
                            CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                        End If
                    Else
                        ' The second decimal takes the borrow, e.g. -1.2300 becomes -1.2299.
                        CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                    End If
                Else
                    ' The third decimal takes the borrow, e.g. -1.2340 becomes -1.2339.
                    CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                End If
            Else
                ' This is the case with no borrow, e.g. -1.2345 becomes -1.2344. For -0.0001 this
                ' leaves all six digits at 0, so the zero test that follows removes the sign.
                CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
            End If
            ' When the magnitude reaches zero, the sign is cleared so zero shows unsigned and the
            ' next click takes the positive path, e.g. -0.0001 becomes 0.0000 with an empty sign.
            ' The test compares the text "0", which is what the digit writes above produce.
            If CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" Then
                ' Only the sign box is blanked, and the six digit boxes keep their "0" text. A
                ' later Down click finds that all-zero state and sets the sign back to "-" before
                ' stepping.
                CType(Controls("tbo_Sign_OffsetDAC" & SelectedDAC), TextBox).Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps one channel down by 0.0001, mirroring the Up handler: a positive magnitude shrinks and
    ''' a negative one grows.
    ''' </summary>
    Private Sub btn_FourthDecimalPlaceDown_OffsetDACx_Click(sender As Object, e As EventArgs) Handles btn_FourthDecimalPlaceDown_OffsetDAC4.Click, btn_FourthDecimalPlaceDown_OffsetDAC3.Click, btn_FourthDecimalPlaceDown_OffsetDAC2.Click, btn_FourthDecimalPlaceDown_OffsetDAC1.Click
        ' All four Down buttons share this handler, and the cast needs a Button sender, as in the
        ' Up handler.
        Dim _btn As Button = CType(sender, Button)
        ' The channel key is taken the same way as in the Up handler, so each Down button name
        ' must also end in the digit used by its channel's textboxes.
        Dim SelectedDAC As String = mod_Functions_StringRight(_btn.Name, 1)
        ' This must run before the sign test. At 0.0000 the sign turns "-" first, so the magnitude
        ' step below gives -0.0001 rather than borrowing from zero.
        If CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" Then
            ' The sign is written before the sign test reads it. At 0.0000 the flow therefore goes
            ' to the negative branch, where the fourth place goes from 0 to 1, giving -0.0001.
            CType(Controls("tbo_Sign_OffsetDAC" & SelectedDAC), TextBox).Text = "-"
        End If
        ' A positive value decreases by borrowing, e.g. 2.0000 becomes 1.9999.
        If CType(Controls("tbo_Sign_OffsetDAC" & SelectedDAC), TextBox).Text <> "-" Then
            ' A value of 0.0000 has already been made negative above. So when the boxes hold the
            ' single-digit text this code writes, the positive path starts from at least 0.0001,
            ' and the borrow always finds a nonzero place to take from.
            If Convert.ToInt32(CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                If Convert.ToInt32(CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                    CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                    If Convert.ToInt32(CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                        CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                        If Convert.ToInt32(CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                            CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                            If Convert.ToInt32(CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                                ' The ones digit at 0 becomes 9, and tens gives up one. For
                                ' example, 10.0000 becomes 9.9999.
                                CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                                If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                                    CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text
                                Else
                                    ' The tens digit decreases only after the ones digit and every
                                    ' decimal have turned from 0 to 9.
                                    CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                                End If
                            Else
                                ' The ones digit takes the borrow, e.g. 4.0000 becomes 3.9999.
                                CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                            End If
                        Else
                            ' The first decimal takes the borrow, e.g. 1.3000 becomes 1.2999.
                            CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                        End If
                    Else
                        ' The second decimal takes the borrow, e.g. 1.2400 becomes 1.2399.
                        CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                    End If
                Else
                    ' The third decimal takes the borrow, e.g. 1.2350 becomes 1.2349.
                    CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                End If
            Else
                ' This is the case with no borrow, e.g. 1.2346 becomes 1.2345. From 0.0001 this
                ' gives 0.0000 with the sign still empty, and the next Down click then goes
                ' negative through the zero test above.
                CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
            End If
        Else
            ' Negative cap: once the tens digit is 1, clicks are ignored, so the bottom is
            ' -10.0000. For example, -9.9999 steps to -10.0000, and the next click does nothing.
            If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) <> 1 Then
                ' The magnitude grows with the same carry chain as a positive Up, e.g. -0.0009
                ' becomes -0.0010.
                If Convert.ToInt32(CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                    ' The magnitude grows here, so a place at 9 wraps to 0 and passes one to its
                    ' left. This path never clears or sets the sign, because a growing magnitude
                    ' cannot reach zero.
                    CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                    If Convert.ToInt32(CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                        CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                        If Convert.ToInt32(CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                            CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                            If Convert.ToInt32(CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                                CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                                ' The carry reaches the ones digit only when all four decimals
                                ' were 9.
                                If Convert.ToInt32(CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                                    ' The ones digit wraps, and tens goes from 0 to 1. For
                                    ' example, -9.9999 becomes -10.0000, which trips the negative
                                    ' cap on the next click.
                                    CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                                    If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) = 1 Then
                                        CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text
                                    Else
                                        ' The tens digit grows by one once all five lower places
                                        ' have wrapped to 0.
                                        CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                                    End If
                                Else
                                    ' The ones digit takes the carry, e.g. -3.9999 becomes
                                    ' -4.0000.
                                    CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                                End If
                            Else
                                ' The first decimal takes the carry, e.g. -1.2999 becomes -1.3000.
                                CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                            End If
                        Else
                            ' The second decimal takes the carry, e.g. -1.2399 becomes -1.2400.
                            CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                        End If
                    Else
                        ' The third decimal takes the carry, e.g. -1.2349 becomes -1.2350.
                        CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                    End If
                Else
                    ' This is the case with no carry, e.g. -1.2345 becomes -1.2346.
                    CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps one channel up by 0.001. Unless the value crosses zero, the fourth decimal digit
    ''' passes through unchanged, e.g. 1.2345 becomes 1.2355, while -0.0003 becomes 0.0007.
    ''' </summary>
    Private Sub btn_ThirdDecimalPlaceUp_OffsetDACx_Click(sender As Object, e As EventArgs) Handles btn_ThirdDecimalPlaceUp_OffsetDAC4.Click, btn_ThirdDecimalPlaceUp_OffsetDAC3.Click, btn_ThirdDecimalPlaceUp_OffsetDAC2.Click, btn_ThirdDecimalPlaceUp_OffsetDAC1.Click
        ' All four 0.001 Up buttons share this handler, and the cast needs a Button sender, as in
        ' the 0.0001 handlers.
        Dim _btn As Button = CType(sender, Button)
        ' The channel key comes from the last character of the button name, as in the 0.0001
        ' handlers.
        Dim SelectedDAC As String = mod_Functions_StringRight(_btn.Name, 1)
        ' This sign test matches the 0.0001 Up handler: only the text "-" takes the negative path
        ' below.
        If CType(Controls("tbo_Sign_OffsetDAC" & SelectedDAC), TextBox).Text <> "-" Then
            ' As in the 0.0001 handler, only the tens digit is tested here. A carry from 9.999x
            ' therefore reaches 10.000x with the fourth digit kept, e.g. 9.9995 becomes 10.0005.
            If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) <> 1 Then
                ' The carry chain starts at the third decimal, e.g. 0.0990 becomes 0.1000.
                If Convert.ToInt32(CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                    ' The chain starts at the third decimal, so the fourth decimal box is never
                    ' read or written on the positive path.
                    CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                    If Convert.ToInt32(CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                        CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                        If Convert.ToInt32(CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                            CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                            If Convert.ToInt32(CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) = 9 Then
                                ' The ones digit wraps, and tens goes from 0 to 1, e.g. 9.9990
                                ' becomes 10.0000. After that the tens test ignores further
                                ' clicks.
                                CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (0).ToString
                                If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) = 1 Then
                                    CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text
                                Else
                                    CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                                End If
                            Else
                                ' The ones digit takes the carry, e.g. 3.9997 becomes 4.0007, with
                                ' the fourth decimal carried through unchanged.
                                CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                            End If
                        Else
                            ' The first decimal takes the carry, e.g. 1.2991 becomes 1.3001.
                            CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                        End If
                    Else
                        ' The second decimal takes the carry, e.g. 1.2391 becomes 1.2401.
                        CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                    End If
                Else
                    ' This is the case with no carry, e.g. 0.0000 becomes 0.0010 and keeps its
                    ' empty sign.
                    CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) + 1).ToString
                End If
            End If
        Else
            ' The borrow starts at the third decimal, e.g. -1.2345 becomes -1.2335.
            If Convert.ToInt32(CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                ' The third place at 0 becomes 9 before the borrow moves to the second place. As
                ' on the positive side, the fourth decimal is not part of the borrow.
                CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                If Convert.ToInt32(CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                    CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                    If Convert.ToInt32(CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                        CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                        ' The ones digit is reached only when the third, second and first decimals
                        ' were all 0.
                        If Convert.ToInt32(CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                            ' The ones digit at 0 becomes 9, and the tens digit is tested next.
                            CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (9).ToString
                            If Convert.ToInt32(CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) = 0 Then
                                ' This branch runs only when the ones digit and the first three
                                ' decimals were all 0 and tens is 0, so the magnitude was below
                                ' 0.001. For example, with -0.0003, those four places already read
                                ' 9 in the boxes when the channel key is passed to
                                ' ComplementFromTen_OffsetDAC. The zero test after the borrow then
                                ' runs on whatever the boxes hold once that call returns.
                                ComplementFromTen_OffsetDAC(SelectedDAC)
                            Else
                                ' The tens digit gives up one, e.g. -10.0005 becomes -9.9995,
                                ' because the ones digit and the first three decimals turn to 9.
                                CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                            End If
                        Else
                            ' The ones digit takes the borrow, e.g. -5.0005 becomes -4.9995.
                            CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                        End If
                    Else
                        ' The first decimal takes the borrow, e.g. -1.3004 becomes -1.2994.
                        CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                    End If
                Else
                    ' The second decimal takes the borrow, e.g. -1.2304 becomes -1.2294.
                    CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
                End If
            Else
                ' This is the case with no borrow, e.g. -1.2345 becomes -1.2335.
                CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = (Convert.ToInt32(TryCast(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text) - 1).ToString
            End If
            ' The sign clears only when all six digits are 0, including the untouched fourth
            ' decimal. So -0.0015 steps to -0.0005 and stays negative, while -0.0010 steps to
            ' 0.0000 and loses its sign.
            If CType(Controls("tbo_Decade_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_UnitPosition_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_FirstDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_SecondDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_ThirdDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" And CType(Controls("tbo_FourthDecimalPlace_OffsetDAC" & SelectedDAC), TextBox).Text = "0" Then
                ' Only the sign box is blanked, as in the 0.0001 Up handler, so the next Down
                ' click on the all-zero value makes it negative again.
                CType(Controls("tbo_Sign_OffsetDAC" & SelectedDAC), TextBox).Text = ""
            End If
        End If
    End Sub

End Class
End Namespace
