' Steps the offset of one of four channels up or down by 0.1, 0.01 or 0.001. It edits in place a
' sign box and six one-digit boxes, Decade through FourthDecimalPlace, which together read as a
' magnitude in units of 0.0001. Each handler takes the channel suffix from the clicked button's
' name, then, by the sign, grows the magnitude with a carry chain or shrinks it with a borrow
' chain. A borrow that runs past a zero decade goes to ComplementFromTen_OffsetDAC, which gives
' the magnitude beyond zero and flips the sign. Down handlers mark zero as negative, up handlers
' unsign a negative that reaches zero, and growth stops once the decade reads 1.
Imports System.Math
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Image
Imports System.Timers
Imports System.Data.SqlClient
Imports System.Net.Mime.MediaTypeNames
Imports MessagingToolkit.QRCode.Codec

Imports ZedGraph

Imports MessagingToolkit.QRCode.Codec.QRCodeEncoder

Namespace Power_Config_Advanced
Partial Public Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps one channel's offset down by 0.001. A positive value shrinks, borrowing from higher
    ''' digits. A negative value (sign box "-") grows in size, carrying into higher digits. Either
    ''' way the value moves toward more negative. Each box holds one digit, from Decade down to
    ''' FourthDecimalPlace. FourthDecimalPlace changes only when the value crosses zero.
    ''' </summary>
    Private Sub btn_ThirdDecimalPlaceDown_OffsetDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ThirdDecimalPlaceDown_OffsetDAC1.Click, btn_ThirdDecimalPlaceDown_OffsetDAC2.Click, btn_ThirdDecimalPlaceDown_OffsetDAC3.Click, btn_ThirdDecimalPlaceDown_OffsetDAC4.Click
        ' One handler serves the four buttons listed in Handles, so sender is the only thing that
        ' tells which channel was clicked.
        Dim selectedButton As Button = sender
        ' Every box is found by its prefix followed by i, so a channel's boxes must carry the same
        ' suffix as its buttons and sit directly in Me.Controls. If a lookup finds nothing, the
        ' CType(...).Text access fails, and a digit box whose text is not an integer makes
        ' Convert.ToInt32 throw.
        Dim i As String = mod_Functions.mod_Functions_StringRight(selectedButton.Name, 1)

        ' The test compares the text of each of the six boxes with "0". When the value is zero it
        ' is marked negative first, so the step is taken in the else branch by growing the
        ' magnitude: 0.0000 becomes -0.0010 there, with no borrow through every digit.
        If CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_FourthDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" Then
            CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "-"
        End If

        ' Any sign text other than "-" counts as positive, including the empty string written by
        ' ComplementFromTen_OffsetDAC and by the up handlers. In this branch the step lowers the
        ' magnitude.
        If Not CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "-" Then
            ' Borrow chain: each digit that is 0 becomes 9 and the next higher digit is tested,
            ' and the first nonzero digit is lowered by one, which ends the chain. Example: 2.3000
            ' gives third 0→9, second 0→9, first 3→2, so 2.2990. FourthDecimalPlace is never
            ' touched here.
            If Convert.ToInt32(CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                If Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                    CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                    If Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                        CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                        If Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                            CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                            ' The size was below the step, so the value crosses zero.
                            If Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                                ' Here the digits hold the old magnitude minus the step plus
                                ' 10.0000. Example: 0.0005 has borrowed to 0,9,9,9,9,5. The
                                ' complement gives 0,0,0,0,0,5 with sign "-", so -0.0005, which is
                                ' 0.0005 - 0.001.
                                ComplementFromTen_OffsetDAC(i)
                            Else
                                ' A nonzero decade absorbs the borrow. Example: 10.0000 becomes
                                ' 9.9990.
                                CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                            End If
                        Else
                            CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                        End If
                    Else
                        CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                    End If
                Else
                    CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                End If
            Else
                ' No borrow is needed when the third decimal is 1 to 9. Example: 0.0050 becomes
                ' 0.0040.
                CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
            End If
        Else
            ' The magnitude grows here, and the whole step is skipped while the decade reads 1.
            ' Example: -9.9995 still steps to -10.0005, after which further clicks leave the value
            ' unchanged.
            If Not Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 1 Then
                ' Carry chain: each 9 becomes 0 and the carry moves up, and the first digit below
                ' 9 is raised by one. Example: -0.0990 gives third 9→0, second 9→0, first 0→1, so
                ' -0.1000.
                If Convert.ToInt32(CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                    CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                    If Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                        CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                        If Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                            CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                            If Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                                CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                                If Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 1 Then
                                    CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text
                                Else
                                    ' A carry that reaches the decade raises it from 0 to 1.
                                    ' Example: -9.9990 becomes -10.0000, which then blocks further
                                    ' growth through the check above.
                                    CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                                End If
                            Else
                                CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                            End If
                        Else
                            CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                        End If
                    Else
                        CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                    End If
                Else
                    CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raises one channel's offset by 0.01. A positive value grows with a carry chain, blocked once
    ''' the decade reads 1. A negative value shrinks with a borrow chain, crosses to positive
    ''' through ComplementFromTen_OffsetDAC when the borrow runs out, and loses its sign if it lands
    ''' on zero.
    ''' </summary>
    Private Sub btn_SecondDecimalPlaceUp_OffsetDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SecondDecimalPlaceUp_OffsetDAC1.Click, btn_SecondDecimalPlaceUp_OffsetDAC2.Click, btn_SecondDecimalPlaceUp_OffsetDAC3.Click, btn_SecondDecimalPlaceUp_OffsetDAC4.Click
        Dim selectedButton As Button = sender
        Dim i As String = mod_Functions.mod_Functions_StringRight(selectedButton.Name, 1)

        ' No zero check is needed before this test. A zero with an empty sign simply takes the
        ' positive branch and becomes 0.0100.
        If Not CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "-" Then
            ' Growth is refused while the decade reads 1. Example: 9.9950 carries second 9→0,
            ' first 9→0, unit 9→0, decade 0→1 to give 10.0050, and the next click does nothing.
            If Not (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 1) Then
                ' The carry runs from the second decimal upward, and the third and fourth decimals
                ' keep their digits. Example: 0.0955 becomes 0.1055.
                If Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                    CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                    If Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                        CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                        If Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                            CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                            If Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 1 Then
                                CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text
                            Else
                                CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                            End If
                        Else
                            CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                        End If
                    Else
                        CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                    End If
                Else
                    CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                End If
            End If
        Else
            ' The negative branch lowers the magnitude by 0.01 with a borrow chain. Example:
            ' -1.0000 gives second 0→9, first 0→9, unit 1→0, so -0.9900.
            If Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                If Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                    CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                    If Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                        CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                        ' Example of the crossing: -0.0050 borrows to 0,9,9,9,5,0. The complement
                        ' then writes 0.0050 and clears the sign, and -0.005 + 0.01 is 0.005.
                        If Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                            ' The size was below the step, so the value crosses zero.
                            ComplementFromTen_OffsetDAC(i)
                        Else
                            ' Example: -10.0000 lowers the decade to 0 and reads -9.9900.
                            CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                        End If
                    Else
                        CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                    End If
                Else
                    CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                End If
            Else
                CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
            End If
            ' After the step, a negative value that has become all zeros has its sign cleared, so
            ' zero is shown without a minus. Example: -0.0100 steps to 0.0000 with sign "". The
            ' crossing path needs no such check, because the complement already sets the sign and
            ' never yields zero.
            If CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_FourthDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" Then
                CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lowers one channel's offset by 0.01 with the same structure as the 0.001 down handler. A
    ''' positive value borrows, and crosses zero through the complement. A negative value carries,
    ''' up to the decade limit of 1.
    ''' </summary>
    Private Sub btn_SecondDecimalPlaceDown_OffsetDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SecondDecimalPlaceDown_OffsetDAC1.Click, btn_SecondDecimalPlaceDown_OffsetDAC2.Click, btn_SecondDecimalPlaceDown_OffsetDAC3.Click, btn_SecondDecimalPlaceDown_OffsetDAC4.Click
        Dim selectedButton As Button = sender
        Dim i As String = mod_Functions.mod_Functions_StringRight(selectedButton.Name, 1)

        ' Zero is marked negative first, so 0.0000 becomes -0.0100 through the else branch.
        If CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_FourthDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" Then
            CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "-"
        End If

        If Not CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "-" Then
            ' Example of the borrow: 1.0050 gives second 0→9, first 0→9, unit 1→0, so 0.9950.
            If Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                If Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                    CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                    If Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                        CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                        ' Example of the crossing: 0.0030 borrows to 0,9,9,9,3,0, which reads
                        ' 99930. The complement gives 70, so the digits become 0.0070 with sign
                        ' "-", and 0.003 - 0.01 is -0.007.
                        If Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                            ' The size was below the step, so the value crosses zero.
                            ComplementFromTen_OffsetDAC(i)
                        Else
                            ' Example: 10.0000 becomes 9.9900.
                            CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                        End If
                    Else
                        CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                    End If
                Else
                    CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                End If
            Else
                CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
            End If
        Else
            ' A negative value whose decade reads 1 is left unchanged by this button.
            If Not Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 1 Then
                ' Example of the carry: -0.0950 gives second 9→0, first 0→1, so -0.1050.
                If Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                    CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                    If Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                        CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                        If Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                            CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                            If Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 1 Then
                                CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text
                            Else
                                ' Example: -9.9900 carries all the way to the decade and becomes
                                ' -10.0000.
                                CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                            End If
                        Else
                            CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                        End If
                    Else
                        CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                    End If
                Else
                    CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raises one channel's offset by 0.1. The carry or borrow chain starts at the first decimal,
    ''' and the lower decimals keep their digits. Crossing from negative to positive, the decade
    ''' limit and the clearing of a negative zero work as in the 0.01 up handler.
    ''' </summary>
    Private Sub btn_FirstDecimalPlaceUp_OffsetDACx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FirstDecimalPlaceUp_OffsetDAC1.Click, btn_FirstDecimalPlaceUp_OffsetDAC2.Click, btn_FirstDecimalPlaceUp_OffsetDAC3.Click, btn_FirstDecimalPlaceUp_OffsetDAC4.Click
        Dim selectedButton As Button = sender
        Dim i As String = mod_Functions.mod_Functions_StringRight(selectedButton.Name, 1)

        If Not CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "-" Then
            ' Example: 9.9500 carries first 9→0, unit 9→0, decade 0→1, so 10.0500. Once the decade
            ' is 1, positive values no longer grow.
            If Not (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 1) Then
                If Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                    CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                    If Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 9 Then
                        CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 0.ToString()
                        If Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 1 Then
                            CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text
                        Else
                            CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                        End If
                    Else
                        CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                    End If
                Else
                    CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) + 1).ToString
                End If
            End If
        Else
            ' Example of the negative branch: -1.0000 gives first 0→9, unit 1→0, so -0.9000.
            If Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                If Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                    CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = 9.ToString()
                    ' Example of the crossing: -0.0500 borrows to 0,9,9,5,0,0, which reads 99500.
                    ' The complement gives 500, shown as 0.0500 with the sign cleared, and -0.05 +
                    ' 0.1 is 0.05.
                    If Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) = 0 Then
                        ' The size was below the step, so the value crosses zero.
                        ComplementFromTen_OffsetDAC(i)
                    Else
                        ' Example: -10.0500 borrows first 0→9, unit 0→9, decade 1→0, so -9.9500.
                        CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                    End If
                Else
                    CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
                End If
            Else
                CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = (Convert.ToInt32(CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text) - 1).ToString
            End If
            ' Example: -0.1000 steps to all zeros, and the sign is then cleared, so zero never
            ' shows as "-0".
            If CType(Me.Controls("tbo_Decade_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_UnitPosition_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_FirstDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_SecondDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_ThirdDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" And CType(Me.Controls("tbo_FourthDecimalPlace_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = "0" Then
                CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox).Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces a wrapped digit set D (decade 0) by 10 - D and flips the sign of the channel.
    ''' </summary>
    Private Sub ComplementFromTen_OffsetDAC(ByVal i As String)
        ' The names run from most to least significant digit. The first loop depends on that order
        ' to build the number, and the second loop walks it backwards to write digits from the
        ' lowest place up.
        Dim boxNames() As String = {"tbo_Decade_OffsetDAC", "tbo_UnitPosition_OffsetDAC", "tbo_FirstDecimalPlace_OffsetDAC", "tbo_SecondDecimalPlace_OffsetDAC", "tbo_ThirdDecimalPlace_OffsetDAC", "tbo_FourthDecimalPlace_OffsetDAC"}
        ' The number is the six digits read as one integer in units of 0.0001. Callers reach this
        ' only after the decade tested 0, so it stays below 100000.
        Dim value As Integer = 0
        For Each boxName As String In boxNames
            ' Example: digits 0,9,9,9,9,5 accumulate to 99995.
            value = value * 10 + Convert.ToInt32(CType(Me.Controls(boxName & i), System.Windows.Forms.TextBox).Text)
        Next
        ' 100000 is 10.0000 in these units. The borrow chain stopped at a zero decade without
        ' going negative, so the digits equal the old magnitude minus the step plus 100000.
        ' Subtracting from 100000 therefore leaves the step minus the old magnitude, which is the
        ' new magnitude past zero. Example: 100000 - 99995 = 5, that is 0.0005.
        value = 100000 - value
        ' All six boxes are rewritten, leading zeros included. Each pass takes the lowest digit
        ' with Mod 10 and drops it with integer division. Example: 5 writes 5 to
        ' FourthDecimalPlace and 0 to the five higher boxes.
        For k As Integer = boxNames.Length - 1 To 0 Step -1
            CType(Me.Controls(boxNames(k) & i), System.Windows.Forms.TextBox).Text = (value Mod 10).ToString()
            value = value \ 10
        Next
        ' Crossing zero reverses the sign. A positive value coming from a down handler gets "-",
        ' and a negative value coming from an up handler gets the empty string, which the handlers
        ' read as positive.
        Dim signBox As System.Windows.Forms.TextBox = CType(Me.Controls("tbo_Sign_OffsetDAC" & i), System.Windows.Forms.TextBox)
        If signBox.Text = "-" Then
            signBox.Text = ""
        Else
            signBox.Text = "-"
        End If
    End Sub

End Class
End Namespace
