Option Explicit On
Option Strict On
Imports ShowMessage.ShowMessage
Imports ShowMessage.ShowMsgImage

Namespace Power_Config_Advanced
Module mod_Strings


    ' ''' <summary>
    ' ''' Checks if the values data type is double. If yes Method checks if given value is in range. If yes the value is returned. If no, a Message Box, with a error text, the max or min value
    ' ''' containing unit will be shown and min or max value is returned. If the value doesn´t contain valid data, a message containing the error and the unit 
    ' ''' will be shown and the min value is returned
    ' ''' </summary>
    ' ''' <param name="sText">Value to check</param>
    ' ''' <param name="dMaxValue">Highest possible value</param>
    ' ''' <param name="dMinValue">Minimum possible value</param>
    ' ''' <param name="sErrorText">Text to show for Errormessage</param>
    ' ''' <param name="sUnit">unit that is appended to value when the Errormessage for Treshold trip is shown</param>
    ' ''' <param name="sNumberFormat">number format that is appended to value when the Errormessage for Treshold trip is shown</param>
    ' ''' <returns>the max value if a treshold trip occures, the min value if the value is to low or the value if the value is in range</returns>
    ' ''' <remarks>takes care of the values data type so that no runtime conversion exception occures when convertin a 
    ' '''  string like "no value entered jet" to double. The method will set this value to 0</remarks>
    Friend Function mod_Strings_CheckAndFormatValue(ByVal sText As String,
                                            ByVal dMaxValue As Double, ByVal dMinValue As Double,
                                            Optional ByVal sErrorText As String = "The value must not",
                                            Optional ByVal sUnit As String = "V", Optional ByVal sNumberFormat As String = "0.00",
                                            Optional ByVal sControlName As String = "Value check failed",
                                            Optional ByVal bSuppressShowMsg As Boolean = False) As String

        ' Nothing compares equal to String.Empty here, so both empty and Nothing text give 0
        ' formatted, with no message and no check against dMinValue.
        If sText <> String.Empty Then
            Dim dValue As Double
            ' Parsing uses the current culture, so both "." and "," are mapped to its decimal
            ' separator first. For example, "1.5" and "1,5" both read as 1.5.
            sText = sText.Replace(".", ",").Replace(",", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) 'replace windows regional settings
            If Double.TryParse(sText, dValue) Then
                If Convert.ToDouble(sText) > dMaxValue Then 'value exceeds maximum value
                    If Not bSuppressShowMsg Then
                        ' bSuppressShowMsg only silences the message. The value is still clamped
                        ' to the limit.
                        ShowMsg(sErrorText & " exceed " & dMaxValue.ToString(sNumberFormat) & sUnit & "!", Std, sControlName, "Microsoft Sans Serif", 8)
                    End If
                    dValue = dMaxValue
                Else
                    If Convert.ToDouble(sText) < dMinValue Then 'value is below minimum value
                        If Not bSuppressShowMsg Then
                            ShowMsg(sErrorText & " fall below " & dMinValue.ToString(sNumberFormat) & sUnit & "!", Std, sControlName, "Microsoft Sans Serif", 8)
                        End If
                        dValue = dMinValue
                    Else
                        Return dValue.ToString(sNumberFormat)
                    End If
                End If
            Else
                If Not bSuppressShowMsg Then
                    ' Invalid text becomes 0 even when 0 lies outside dMinValue..dMaxValue. The
                    ' result is not checked against the limits.
                    ShowMsg("The input value contained invalid data and was set to " & (0).ToString() & sUnit & ".", Std, sControlName, "Microsoft Sans Serif", 8)
                End If
                dValue = 0
            End If
            Return dValue.ToString(sNumberFormat)
        End If
        Return (0).ToString(sNumberFormat)
    End Function

    ''' <summary>
    ''' Checks if given String has more characters than sInput. If yes the String will be trimmed to given minimum number of characters. If no sInput is returned.
    ''' </summary>
    ''' <param name="sInput">String to be checked for correct number of characters</param>
    ''' <param name="iLenght">Mininum length batween 0 and String.Length</param>
    ''' <param name="bRightLeft">When set to True, String will be trimmed from right to left. Default=True</param>
    ''' <remarks>Brings the length of a string to the desired length by adding blank caracters at the end or beginning if to short</remarks>
    Friend Function mod_Strings_CheckLenghtAndTrimString(sInput As String, iLenght As Integer, Optional bRightLeft As Boolean = False, _
                                                         Optional bFillBlank As Boolean = False) As String
        Dim sBlank As String = ""

        ' iLenght must not be negative, because Substring then throws.
        If sInput.Length > iLenght Then
            If bRightLeft Then
                ' bRightLeft keeps the end of the text via mod_Functions_StringRight instead of
                ' the start.
                Return mod_Functions_StringRight(sInput, iLenght)
            Else
                Return sInput.Substring(0, iLenght)
            End If
        Else
            If bFillBlank Then
                ' The padding is iLenght blanks, so the padded string always has at least iLenght
                ' characters to cut from. For example, "AB" with length 5 gives "AB   ", or "
                ' AB" with bRightLeft.
                For i = 1 To iLenght
                    sBlank &= " "
                Next
                If bRightLeft Then
                    Return mod_Functions_StringRight((sBlank & sInput), iLenght)
                Else
                    Return ((sInput & sBlank).Substring(0, iLenght))
                End If
            Else
                ' Without bFillBlank, a shorter input keeps its own length, so the result can be
                ' shorter than iLenght.
                Return sInput
            End If
        End If
    End Function

    ''' <summary>
    ''' Replaces mutated vowels to none mutated vowels
    ''' </summary>
    ''' <param name="sInput">String to convert</param>
    ''' <returns>String with not mutated vowels</returns>
    ''' <remarks>Used for programming to replace mutated vowels with none mutated 
    ''' vowels because there sometimes can occur problems with them</remarks>
    Friend Function mod_Strings_ReplaceMutatedVowels(ByVal sInput As String) As String
        ' Each replacement adds a character, so the result can be longer than the input. For
        ' example, "Größe" (5) becomes "Groesse" (7).
        sInput = sInput.Replace("ä", "ae").Replace("Ä", "Ae").Replace("ö", "oe").Replace("Ö", "Oe").Replace("ü", "ue").Replace("Ü", "Ue").Replace("ß", "ss")
        Return sInput
    End Function
#Region "Short names, as the forms of the older module versions call these functions"
    Friend Function CheckAndFormatValue(ByVal sText As String,
                                        ByVal dMaxValue As Double, ByVal dMinValue As Double,
                                        Optional ByVal sErrorText As String = "The value must not",
                                        Optional ByVal sUnit As String = "V", Optional ByVal sNumberFormat As String = "0,00",
                                        Optional ByVal sControlName As String = "Value check failed",
                                        Optional ByVal bSuppressShowMsg As Boolean = False) As String
        Return mod_Strings_CheckAndFormatValue(sText, dMaxValue, dMinValue, sErrorText, sUnit, sNumberFormat, sControlName, bSuppressShowMsg)
    End Function
#End Region

End Module
End Namespace
