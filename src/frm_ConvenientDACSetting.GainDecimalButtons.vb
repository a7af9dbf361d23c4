' Drives the gain fields of four DAC rows as odometer-style decimal counters. Each row shows its
' value as a unit digit followed by first, second and third decimal digits, each in its own text
' box, and every Up or Down button steps one digit with carry or borrow into the digits to its
' left. Each handler serves all four rows: it finds its row from a one-character string taken from
' the clicked button's name and looks the row's text boxes up by name in the form's Controls
' collection. Because the unit digit only cycles between 0 and 1, a row runs from 0.000 to 1.999
' and wraps at both ends.
Namespace Power_Config_Advanced
Partial Public Class frm_ConvenientDACSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both delegates share one signature, so a handler receives the sender and a
    ''' ConvenientDACSettingArgs whose list holds the strings passed with the event.
    ''' </summary>
    Public Delegate Sub evtConvenientDACSettingCloseEventHandler(sender As Object, e As ConvenientDACSettingArgs)
    Public Delegate Sub evtConvenientDACSettingValueChangedEventHandler(sender As Object, e As ConvenientDACSettingArgs)

    ''' <summary>
    ''' Adds 0.001 to the row, rippling the carry leftward only while the digit just reset was 9.
    ''' Worked cases: 0.459 becomes 0.460, 0.999 becomes 1.000, and 1.999 wraps to 0.000.
    ''' </summary>
    Private Sub btn_ThirdDecimalPlaceUp_GainDACx_Click(sender As Object, e As EventArgs) Handles btn_ThirdDecimalPlaceUp_GainDAC4.Click, btn_ThirdDecimalPlaceUp_GainDAC3.Click, btn_ThirdDecimalPlaceUp_GainDAC2.Click, btn_ThirdDecimalPlaceUp_GainDAC1.Click
        Dim ThirdDecimalPlaceUp_GainDACx_Path As Button
        Dim strIndex As String

        ThirdDecimalPlaceUp_GainDACx_Path = DirectCast(sender, Button)
        ' The text box names are built by appending this string, so it must equal the suffix the
        ' row's text boxes carry (1 to 4, matching the buttons listed in Handles).
        strIndex = mod_Functions_StringRight(ThirdDecimalPlaceUp_GainDACx_Path.Name, 1)

        ' Me.Controls(name) searches only the form's direct children; if no match is found, the
        ' cast yields Nothing and reading Text throws. Convert.ToInt32 throws on empty or
        ' non-numeric text, so every digit box must hold an integer before any button is pressed.
        If Convert.ToInt32(DirectCast(Me.Controls("tbo_ThirdDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 9 Then
            ' The digit is written as an Integer and becomes the text "0" through Visual Basic's
            ' implicit conversion; the same holds for every assignment below.
            DirectCast(Me.Controls("tbo_ThirdDecimalPlace_GainDAC" & strIndex), TextBox).Text = 0
            If Convert.ToInt32(DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 9 Then
                DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text = 0
                If Convert.ToInt32(DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 9 Then
                    DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = 0
                    ' The unit digit's top value is 1, so a carry out of 1 wraps the whole row to
                    ' zero instead of growing it.
                    If Convert.ToInt32(DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) = 1 Then
                        DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = 0
                    Else
                        ' Any unit value other than 1, normally 0, is raised by one.
                        DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) + 1
                    End If
                Else
                    DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) + 1
                End If
            Else
                DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text) + 1
            End If
        Else
            ' The carry fires only on exactly 9; any other value is incremented in place and the
            ' digits to its left are untouched.
            DirectCast(Me.Controls("tbo_ThirdDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_ThirdDecimalPlace_GainDAC" & strIndex), TextBox).Text) + 1
        End If

    End Sub

    ''' <summary>
    ''' Subtracts 0.001 with borrow, the mirror of the Up handler: 0.460 becomes 0.459, 1.000
    ''' becomes 0.999, and 0.000 wraps to 1.999.
    ''' </summary>
    Private Sub btn_ThirdDecimalPlaceDown_GainDACx_Click(sender As Object, e As EventArgs) Handles btn_ThirdDecimalPlaceDown_GainDAC4.Click, btn_ThirdDecimalPlaceDown_GainDAC3.Click, btn_ThirdDecimalPlaceDown_GainDAC2.Click, btn_ThirdDecimalPlaceDown_GainDAC1.Click
        Dim ThirdDecimalPlaceDown_GainDACx_Path As Button
        Dim strIndex As String

        ThirdDecimalPlaceDown_GainDACx_Path = DirectCast(sender, Button)
        strIndex = mod_Functions_StringRight(ThirdDecimalPlaceDown_GainDACx_Path.Name, 1)

        ' A borrow is taken only when the digit is exactly 0, which then becomes 9 before the next
        ' digit to the left is checked.
        If Convert.ToInt32(DirectCast(Me.Controls("tbo_ThirdDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 0 Then
            DirectCast(Me.Controls("tbo_ThirdDecimalPlace_GainDAC" & strIndex), TextBox).Text = 9
            If Convert.ToInt32(DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 0 Then
                DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text = 9
                If Convert.ToInt32(DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 0 Then
                    DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = 9
                    ' Borrowing past a unit digit of 0 wraps it to 1, the top of the range.
                    If Convert.ToInt32(DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) = 0 Then
                        DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = 1
                    Else
                        DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) - 1
                    End If
                Else
                    DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) - 1
                End If
            Else
                DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text) - 1
            End If
        Else
            ' A nonzero digit is decremented in place and nothing to its left changes.
            DirectCast(Me.Controls("tbo_ThirdDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_ThirdDecimalPlace_GainDAC" & strIndex), TextBox).Text) - 1
        End If

    End Sub

    ''' <summary>
    ''' Adds 0.01; the third decimal is never touched, so 0.995 becomes 1.005 and 1.995 wraps to
    ''' 0.005.
    ''' </summary>
    Private Sub btn_SecondDecimalPlaceUp_GainDACx_Click(sender As Object, e As EventArgs) Handles btn_SecondDecimalPlaceUp_GainDAC4.Click, btn_SecondDecimalPlaceUp_GainDAC3.Click, btn_SecondDecimalPlaceUp_GainDAC2.Click, btn_SecondDecimalPlaceUp_GainDAC1.Click

        Dim SecondDecimalPlaceUp_GainDACx_Path As Button
        Dim strIndex As String

        SecondDecimalPlaceUp_GainDACx_Path = DirectCast(sender, Button)
        strIndex = mod_Functions_StringRight(SecondDecimalPlaceUp_GainDACx_Path.Name, 1)

        If Convert.ToInt32(DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 9 Then
            DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text = 0
            If Convert.ToInt32(DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 9 Then
                DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = 0
                ' Same wrap rule as the unit digit elsewhere: 1 rolls over to 0.
                If Convert.ToInt32(DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) = 1 Then
                    DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = 0
                Else
                    DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) + 1
                End If
            Else
                DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) + 1
            End If
        Else
            DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text) + 1
        End If

    End Sub

    ''' <summary>
    ''' Subtracts 0.01 with borrow, leaving the third decimal as it is: 1.005 becomes 0.995 and
    ''' 0.005 wraps to 1.995.
    ''' </summary>
    Private Sub btn_SecondDecimalPlaceDown_GainDACx_Click(sender As Object, e As EventArgs) Handles btn_SecondDecimalPlaceDown_GainDAC4.Click, btn_SecondDecimalPlaceDown_GainDAC3.Click, btn_SecondDecimalPlaceDown_GainDAC2.Click, btn_SecondDecimalPlaceDown_GainDAC1.Click
        Dim SecondDecimalPlaceDown_GainDACx_Path As Button
        Dim strIndex As String

        SecondDecimalPlaceDown_GainDACx_Path = DirectCast(sender, Button)
        strIndex = mod_Functions_StringRight(SecondDecimalPlaceDown_GainDACx_Path.Name, 1)

        If Convert.ToInt32(DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 0 Then
            DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text = 9
            If Convert.ToInt32(DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 0 Then
                DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = 9
                ' A unit digit of 0 borrowed from wraps to 1.
                If Convert.ToInt32(DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) = 0 Then
                    DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = 1
                Else
                    DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) - 1
                End If
            Else
                DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) - 1
            End If
        Else
            DirectCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_SecondDecimalPlace_GainDAC" & strIndex), TextBox).Text) - 1
        End If

    End Sub

    ''' <summary>
    ''' Adds 0.1, carrying only into the unit digit: 0.9xx becomes 1.0xx and 1.9xx wraps to 0.0xx,
    ''' with the second and third decimals kept.
    ''' </summary>
    Private Sub btn_FirstDecimalPlaceUp_GainDACx_Click(sender As Object, e As EventArgs) Handles btn_FirstDecimalPlaceUp_GainDAC4.Click, btn_FirstDecimalPlaceUp_GainDAC3.Click, btn_FirstDecimalPlaceUp_GainDAC2.Click, btn_FirstDecimalPlaceUp_GainDAC1.Click

        Dim FirstDecimalPlaceUp_GainDACx_Path As Button
        Dim strIndex As String

        FirstDecimalPlaceUp_GainDACx_Path = DirectCast(sender, Button)
        strIndex = mod_Functions_StringRight(FirstDecimalPlaceUp_GainDACx_Path.Name, 1)

        If Convert.ToInt32(DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 9 Then
            DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = 0
            ' Unit 1 plus a carry returns to 0.
            If Convert.ToInt32(DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) = 1 Then
                DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = 0
            Else
                DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) + 1
            End If
        Else
            DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) + 1
        End If

    End Sub

    ''' <summary>
    ''' Subtracts 0.1, borrowing only from the unit digit: 1.0xx becomes 0.9xx and 0.0xx wraps to
    ''' 1.9xx.
    ''' </summary>
    Private Sub btn_FirstDecimalPlaceDown_GainDACx_Click(sender As Object, e As EventArgs) Handles btn_FirstDecimalPlaceDown_GainDAC4.Click, btn_FirstDecimalPlaceDown_GainDAC3.Click, btn_FirstDecimalPlaceDown_GainDAC2.Click, btn_FirstDecimalPlaceDown_GainDAC1.Click

        Dim FirstDecimalPlaceDown_GainDACx_Path As Button
        Dim strIndex As String

        FirstDecimalPlaceDown_GainDACx_Path = DirectCast(sender, Button)
        strIndex = mod_Functions_StringRight(FirstDecimalPlaceDown_GainDACx_Path.Name, 1)

        If Convert.ToInt32(DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) = 0 Then
            DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = 9
            ' A borrow from a unit digit of 0 wraps it to 1.
            If Convert.ToInt32(DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) = 0 Then
                DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = 1
            Else
                DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) - 1
            End If
        Else
            DirectCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_FirstDecimalPlace_GainDAC" & strIndex), TextBox).Text) - 1
        End If

    End Sub

    ''' <summary>
    ''' Steps the unit digit alone with no effect on the decimals. For the values 0 and 1 it acts as
    ''' a toggle, since 1 goes to 0 and 0 goes to 1.
    ''' </summary>
    Private Sub btn_UnitPositonUp_GainDACx_Click(sender As Object, e As EventArgs) Handles btn_UnitPositionUp_GainDAC4.Click, btn_UnitPositionUp_GainDAC3.Click, btn_UnitPositionUp_GainDAC2.Click, btn_UnitPositionUp_GainDAC1.Click

        Dim UnitPositonUp_GainDACx_Path As Button
        Dim strIndex As String

        UnitPositonUp_GainDACx_Path = DirectCast(sender, Button)
        strIndex = mod_Functions_StringRight(UnitPositonUp_GainDACx_Path.Name, 1)

        ' Only exactly 1 wraps; any other value is raised by one, so a unit value outside 0 and 1
        ' keeps rising without wrapping.
        If Convert.ToInt32(DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) = 1 Then
            DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = 0
        Else
            DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) + 1
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the unit Up handler: 0 wraps to 1, anything else drops by one, so for 0 and 1 both
    ''' buttons give the same toggle.
    ''' </summary>
    Private Sub btn_UnitPositionDown_GainDAC1x_Click(sender As Object, e As EventArgs) Handles btn_UnitPositionDown_GainDAC4.Click, btn_UnitPositionDown_GainDAC3.Click, btn_UnitPositionDown_GainDAC2.Click, btn_UnitPositionDown_GainDAC1.Click

        Dim UnitPositionDown_GainDAC1x_Path As Button
        Dim strIndex As String

        UnitPositionDown_GainDAC1x_Path = DirectCast(sender, Button)
        strIndex = mod_Functions_StringRight(UnitPositionDown_GainDAC1x_Path.Name, 1)

        ' Only exactly 0 wraps to 1; larger values step down by one.
        If Convert.ToInt32(DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) = 0 Then
            DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = 1
        Else
            DirectCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text = Convert.ToInt32(TryCast(Me.Controls("tbo_UnitPosition_GainDAC" & strIndex), TextBox).Text) - 1
        End If

    End Sub

End Class

    ''' <summary>
    ''' Event data passed to handlers of the two delegate types; it is declared in the namespace,
    ''' outside the form class.
    ''' </summary>
    Public Class ConvenientDACSettingArgs

        Inherits EventArgs
        ' Declare some public data to hold the string passed
        ' by the event trigger
        Public lst_DACx_Offsets_Gains As List(Of String)

        ' A constructor of arguments
        Public Sub New(ByRef lst_DACx_Offsets_Gains As List(Of String))
            ' Runs the base EventArgs constructor before the field is set.
            MyBase.New()
            ' The field refers to the same List object the caller passed, so later changes to that
            ' list are visible through these arguments; ByRef has no further effect because the
            ' parameter is never reassigned.
            Me.lst_DACx_Offsets_Gains = lst_DACx_Offsets_Gains
        End Sub

    End Class
End Namespace
