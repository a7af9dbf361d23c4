Namespace Power_Config_Advanced
Module mod_Convert

#Region "Function mod_Convert_VersionNumbers(ByVal sCurrentVer As String, ByVal sNewVer As String, ByRef sCurrentVerWithoutDots As String, ByRef sNewVerWithoutDots As String) As Boolean"

  ' ''' -----------------------------------------------------------------------------
  ' ''' <summary>
  ' ''' Removes dots from the PCA version number in order to enable direct numeric comparison
  ' ''' </summary>
  ' ''' -----------------------------------------------------------------------------
  Friend Function mod_Convert_VersionNumbers(ByVal sCurrentVer As String, ByVal sNewVer As String, ByRef sCurrentVerWithoutDots As String, ByRef sNewVerWithoutDots As String) As Boolean

    Dim bRetVal As Boolean = False
    Dim iCountDots As Integer

    Try
      ' Only the new version is checked for length and two dots. A malformed current version
      ' raises an exception, which is reported and leaves the result False.
      If sNewVer.Length >= 5 Then
        'Count the number of dots in the version number
        For Each c As Char In sNewVer
          If c = "." Then
            iCountDots += 1
          End If
        Next

        'Proceed only if the dots have been found
        If iCountDots = 2 Then
          'Process the new version
          Dim sNewVer_Maj As String = sNewVer.Substring(0, (sNewVer.IndexOf(".")))
          Dim sNewVer_Min As String = mod_Functions_StringRight(sNewVer, sNewVer.Length - sNewVer_Maj.Length - 1)
          sNewVer_Min = sNewVer_Min.Substring(0, sNewVer_Min.IndexOf("."))
          Dim sNewVer_Build As String = mod_Functions_StringRight(sNewVer, sNewVer.Length - sNewVer_Maj.Length - sNewVer_Min.Length - 2)
          ' Removes letters and parentheses from the build part, so "3b" becomes "3".
          sNewVer_Build = System.Text.RegularExpressions.Regex.Replace(sNewVer_Build, "[\(a-z)(A-Z)]", "")

          'Process the current version
          Dim sCurVer_Maj As String = sCurrentVer.Substring(0, (sCurrentVer.IndexOf(".")))
          Dim sCurVer_Min As String = mod_Functions_StringRight(sCurrentVer, sCurrentVer.Length - sCurVer_Maj.Length - 1)
          sCurVer_Min = sCurVer_Min.Substring(0, sCurVer_Min.IndexOf("."))
          Dim sCurVer_Build As String = mod_Functions_StringRight(sCurrentVer, sCurrentVer.Length - sCurVer_Maj.Length - sCurVer_Min.Length - 2)
          sCurVer_Build = System.Text.RegularExpressions.Regex.Replace(sCurVer_Build, "[\(a-z)(A-Z)]", "")

          'Check for length differences between the NEW (loaded) PCA version and the CURRENT PCA version string (on the DUT)
          'Add zeroes if there is a difference in length in order to enable numeric comparison 
          If sNewVer_Maj.Length > sCurVer_Maj.Length Then
            'fill in missing zero
            sCurVer_Maj = sCurVer_Maj.PadLeft(sNewVer_Maj.Length, "0"c)
          ElseIf sNewVer_Maj.Length < sCurVer_Maj.Length Then
            'fill in missing zero
            sNewVer_Maj = sNewVer_Maj.PadLeft(sCurVer_Maj.Length, "0"c)
          End If

          'Check for length differences between the CURRENT (on the DUT) PCA version and the NEW (loaded) PCA version string 
          'Add zeroes if there is a difference in length in order to enable numeric comparison 
          If sNewVer_Min.Length > sCurVer_Min.Length Then
            'fill in missing zero
            sCurVer_Min = sCurVer_Min.PadLeft(sNewVer_Min.Length, "0"c)
          ElseIf sNewVer_Min.Length < sCurVer_Min.Length Then
            'fill in missing zero
            sNewVer_Min = sNewVer_Min.PadLeft(sCurVer_Min.Length, "0"c)
          End If

          'Check for length differences between the CURRENT (on the DUT) PCA version and the NEW (loaded) PCA version string 
          'Add zeroes if there is a difference in length in order to enable numeric comparison 
          If sNewVer_Build.Length > sCurVer_Build.Length Then
            'fill in missing zero
            sCurVer_Build = sCurVer_Build.PadLeft(sNewVer_Build.Length, "0"c)
          ElseIf sNewVer_Build.Length < sCurVer_Build.Length Then
            'fill in missing zero
            sNewVer_Build = sNewVer_Build.PadLeft(sCurVer_Build.Length, "0"c)
          End If

          ' Both results have equal length because each part was padded to the longer width, so
          ' they can be compared as numbers. New "1.2.10" and current "1.10.3" give "10210" and
          ' "11003".
          sNewVerWithoutDots = sNewVer_Maj & sNewVer_Min & sNewVer_Build
          sCurrentVerWithoutDots = sCurVer_Maj & sCurVer_Min & sCurVer_Build

          bRetVal = True
        Else
          ' Leaves both ByRef outputs unchanged and returns False.
          Exit Try
        End If

      End If


    Catch ex As Exception
      ShowMessage.ShowMessage.ShowMsg("Unable to convert PCA/Module version numbers in ""mod_Convert_VersionNumbers""")
    End Try

    Return bRetVal
  End Function
#End Region

#Region "Function mod_Convert_FSPStringIntoInteger(ByVal FSPNumberAsString As String) As Integer"
  Friend Function mod_Convert_FSPStringIntoInteger(ByVal FSPNumberAsString As String) As Integer
    ' Reads the three characters at index 3 to 5 as a decimal number, so "ABC123" gives 123.
    ' Shorter or non-numeric input throws.
    Return Integer.Parse(FSPNumberAsString.Substring(3, 3))

  End Function
#End Region

#Region "Function mod_Convert_Double32BitScaleToInteger(ByVal dInput As Double) As Integer"
  Friend Function mod_Convert_Double32BitScaleToInteger(ByVal dInput As Double) As Integer
    ' Convert.ToInt32 rounds to the nearest integer (halves to even) and throws OverflowException
    ' outside the Int32 range. The same step constant appears in
    ' mod_Convert_IntegerToDouble32BitScale and as the default of mod_Convert_DoubleToHexString,
    ' so all three must change together.
    Return Convert.ToInt32(dInput / 5.122274161577754E-09)
  End Function
#End Region

#Region "Function mod_Convert_IntegerToDouble32BitScale(ByVal iInput As Integer) As Double"
  Friend Function mod_Convert_IntegerToDouble32BitScale(ByVal iInput As Integer) As Double
    ' A value converted to integer and back comes out rounded to a whole number of steps.
    Return iInput * 5.122274161577754E-09
  End Function
#End Region

#Region "Function mod_Convert_LongToHexString(ByVal l As Long, ByVal iLengthOfStringInNibbles As Integer) As String"
  Friend Function mod_Convert_LongToHexString(ByVal l As Long, ByVal iLengthOfStringInNibbles As Integer) As String
    Dim sHexString As String = l.ToString("X")
    ' The zero prefix makes the string at least the requested width before the rightmost
    ' characters are kept. With 255 and 4 nibbles the result is "00FF".
    sHexString = mod_Functions_StringRight((New String("0"c, iLengthOfStringInNibbles) & sHexString), iLengthOfStringInNibbles)

    Return sHexString
  End Function
#End Region

#Region "Function mod_Convert_DoubleToHexString(ByVal dDoubleValue As Double, ByVal iLengthOfHexStringInNibble As Integer, Optional ByVal dMaxValue As Double = 11, Optional ByVal dMinValue As Double = -11, Optional ByVal iNmbOfBitsForBitSignificance As Integer = 32, Optional ByVal dBitSignificance As Double = 5.122274161577754E-09) As String"
  Friend Function mod_Convert_DoubleToHexString(ByVal dDoubleValue As Double, ByVal iLengthOfHexStringInNibble As Integer, Optional ByVal dMaxValue As Double = 11, Optional ByVal dMinValue As Double = -11, Optional ByVal iNmbOfBitsForBitSignificance As Integer = 32, Optional ByVal dBitSignificance As Double = 5.122274161577754E-09) As String
    Dim sHexString As String
    Dim iLengthOfOriginalHexString As Integer

    ' Only even bit counts get past this check. Any other count shows a message and returns "0".
    If iNmbOfBitsForBitSignificance Mod 2 = 0 Then
      ' iNmbOfBitsForBitSignificance >> 2 is the full code width in hex digits (32 bits gives 8).
      ' The requested length may not exceed it.
      If iNmbOfBitsForBitSignificance >> 2 >= iLengthOfHexStringInNibble Then
        ' Out-of-range input is not clamped to the limit. After the message it is encoded as 0.
        If dDoubleValue > dMaxValue Or dDoubleValue < dMinValue Then
          ShowMessage.ShowMessage.ShowMsg("It is not possible to convert values > +" & CStr(dMaxValue) & "V or < -" & CStr(dMinValue) & ". The value has been set to 0V", , "mod_Convert_DoubleToHexString")
          dDoubleValue = 0
        End If

        ' An exact maximum is lowered by one step before scaling.
        If dDoubleValue = dMaxValue Then
          dDoubleValue -= dBitSignificance
        End If
        sHexString = Convert.ToInt64(dDoubleValue / dBitSignificance).ToString("X")

        If dDoubleValue >= 0 Then
          iLengthOfOriginalHexString = sHexString.Length
          If iLengthOfOriginalHexString < iNmbOfBitsForBitSignificance >> 2 Then
            sHexString = mod_Functions_StringRight("00000000", ((iNmbOfBitsForBitSignificance >> 2) - iLengthOfOriginalHexString)) & sHexString
          End If

          ' Taking the first nibbles keeps the high-order end of the padded code. With 32 bits, a
          ' code "12345678" requested as 4 nibbles gives "1234".
          Return sHexString.Substring(0, iLengthOfHexStringInNibble)

        Else
          Dim iNewValue As Long
          ' When the range spans zero, the value is offset so that dMinValue maps to 0, and the
          ' top bit is set. With the defaults, -11 becomes "80000000".
          If dMinValue < 0 And dMaxValue > 0 Then
            iNewValue = CLng((dDoubleValue - dMinValue) / dBitSignificance)
            If dDoubleValue < 0 Then
              Dim lMask As Long = (CLng(1) << (iNmbOfBitsForBitSignificance - 1))
              iNewValue = iNewValue Or lMask
            End If
          Else
            ' When the range does not span zero, the plain scaled value is used. The mask below
            ' keeps its low bits, so a negative value ends up in two's complement.
            iNewValue = CLng(dDoubleValue / dBitSignificance)
          End If

          Dim lMask2 As Long = ((CLng(1) << iNmbOfBitsForBitSignificance) - 1)
          Dim sNewValue As String = (iNewValue And lMask2).ToString("X").PadLeft((iNmbOfBitsForBitSignificance \ 4), "0"c)
          Dim iNmbOfCharInPaddedString As Integer = iNmbOfBitsForBitSignificance \ 4
          sNewValue = sNewValue.PadLeft(iNmbOfCharInPaddedString, "F"c)
          Return sNewValue.Substring(0, iLengthOfHexStringInNibble)

        End If
      Else
        ShowMessage.ShowMessage.ShowMsg("Number of bits for bits significance divides by 4 has to be larger or equal to the length of hex string.", , "mod_Convert_DoubleToHexString")
        Return "0"
      End If
    Else
      ShowMessage.ShowMessage.ShowMsg("Number of bits for bits significance has to be the power of 2. " & CStr(iNmbOfBitsForBitSignificance) & " is not allowed!", , "mod_Convert_DoubleToHexString")
      Return "0"
    End If
  End Function
#End Region

#Region "Function mod_Convert_HexStringToInteger(ByVal sHexString As String, ByVal iStartPos As Integer, ByVal iLength As Integer) As Integer"
  Friend Function mod_Convert_HexStringToInteger(ByVal sHexString As String, ByVal iStartPos As Integer, ByVal iLength As Integer) As Integer

    Dim iRetVal As Integer
    Try
      ' iStartPos is 1-based here. The slice is padded on the right to 8 digits, so "12" reads as
      ' &H12000000, and a slice starting with 8 to F gives a negative result. On any failure the
      ' message is shown and 0 is returned.
      iRetVal = Convert.ToInt32((sHexString.Substring(iStartPos - 1, iLength) & "000000000").Substring(0, 8), 16)
    Catch ex As Exception
      ShowMessage.ShowMessage.ShowMsg("A problem occured while converting a HEX-string into an integer value (HEX): " & sHexString, , "Problem in mod_Convert_HexStringToInteger function")
    End Try

    Return iRetVal
  End Function

  Friend Function mod_Convert_HexStringToIntegerADV(ByVal sHexString As String, ByVal iStartPos As Integer, ByVal iLength As Integer) As Integer

    Dim iRetVal As Integer
    Try

      ' Works like mod_Convert_HexStringToInteger, but iStartPos is 0-based.
      iRetVal = Convert.ToInt32((sHexString.Substring(iStartPos, iLength) & "000000000").Substring(0, 8), 16)

    Catch ex As Exception
      ShowMessage.ShowMessage.ShowMsg("A problem occured while converting a HEX-string into an integer value (HEX): " & sHexString, , "Problem in mod_Convert_HexStringToIntegerADV function")
    End Try

    Return iRetVal
  End Function
#End Region

#Region "Function mod_Convert_StringToDouble(ByVal sStringValue As String) As Double"
  Friend Function mod_Convert_StringToDouble(ByVal sStringValue As String) As Double
    If sStringValue Is Nothing Then
      Return 0.0
    End If
    If sStringValue = String.Empty Then
      Return 0.0
    End If

    ' Double.TryParse uses the current culture, so the dot is replaced by that culture's decimal
    ' mark.
    sStringValue = sStringValue.Replace(".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
    ' Unit letters and x/X are stripped, so "12.5V" becomes "12,5" under a comma culture. Unparsable
    ' text returns 0, the same as a real zero.
    sStringValue = sStringValue.Replace("V", "")
    sStringValue = sStringValue.Replace("A", "")
    sStringValue = sStringValue.Replace("x", "")
    'Updated to remove X character from ZedGraph XML fiile entries 31th Jul 2008
    sStringValue = sStringValue.Replace("X", "")

    Dim dRetVal As Double
    Dim blnSuccess As Boolean = Double.TryParse(sStringValue, dRetVal)
    If blnSuccess = True Then
      Return dRetVal
    Else
      Return 0.0
    End If
  End Function
#End Region

#Region "Function mod_Convert_StringToInteger(ByVal sStringValue As String) As Integer"
  Friend Function mod_Convert_StringToInteger(ByVal sStringValue As String) As Integer
    ' Unlike mod_Convert_StringToDouble, Nothing is not handled here and throws.
    If sStringValue.Length = 0 Then
      Return 0
    End If

    sStringValue = sStringValue.Replace(".", ",")
    sStringValue = sStringValue.Replace("V", "")
    sStringValue = sStringValue.Replace("A", "")
    sStringValue = sStringValue.Replace("x", "")
    sStringValue = sStringValue.Replace("X", "")

    Dim iRetval As Integer
    ' Integer.TryParse accepts no decimal mark, so any input containing a dot returns 0. "0x10"
    ' reads as decimal 10.
    Dim blnSuccess As Boolean = Integer.TryParse(sStringValue, iRetval)

    If blnSuccess = True Then
      Return iRetval
    Else
      Return 0
    End If
  End Function
#End Region

#Region "Function mod_Convert_StringToLong(ByVal sStringValue As String) As Long"
  Friend Function mod_Convert_StringToLong(ByVal sStringValue As String) As Long
    If sStringValue.Length = 0 Then
      Return 0
    End If

    sStringValue = sStringValue.Replace(".", ",")
    sStringValue = sStringValue.Replace("V", "")
    sStringValue = sStringValue.Replace("A", "")
    sStringValue = sStringValue.Replace("x", "")
    sStringValue = sStringValue.Replace("X", "")

    Dim lRetVal As Long
    ' Long.TryParse also accepts no decimal mark, so input with a dot returns 0.
    Dim blnSuccess As Boolean = Long.TryParse(sStringValue, lRetVal)

    If blnSuccess = True Then
      Return lRetVal
    Else
      Return 0
    End If

  End Function
#End Region

#Region "Function mod_Convert_DecimalToBinary(ByVal ulDecimalValue As ULong) As String"

  ' ''' -----------------------------------------------------------------------------
  ' ''' <summary>
  ' ''' Converts a Redix 10 value to a Redix 2 (Binary) value.
  ' ''' </summary>
  ' ''' -----------------------------------------------------------------------------
  Friend Function mod_Convert_DecimalToBinary(ByVal ulDecimalValue As ULong) As String

    Dim sb As New System.Text.StringBuilder
    'create variable to work with
    Dim specialDecimal As Decimal
    'create dedciaml remainder variable to hold that
    Dim decimalRemainder As Decimal

    ' The loop body runs at least once, so 0 gives "0", and 6 gives "110". Decimal holds every
    ' ULong value exactly.
    Do
      'dividing value
      specialDecimal = CDec(ulDecimalValue)

      'then we want to convert that to binary value
      'divide and place remainder in remainder
      decimalRemainder = specialDecimal Mod 2D

      'insert value into string as 0 or 1
      sb.Insert(0, decimalRemainder)
      'set decimal value to the whole value of the division
      ulDecimalValue = CULng((specialDecimal - decimalRemainder) / 2D)


    Loop While ulDecimalValue <> 0

    ' Return the result.

    Return sb.ToString
  End Function
#End Region

#Region "Function mod_Convert_BinaryToDecimal(ByVal sBinValue As String) As Double"

  ' ''' -----------------------------------------------------------------------------
  ' ''' <summary>
  ' ''' Converts a Redix 2 (Binary) value to a Redix 10 value.
  ' ''' </summary>
  ' ''' -----------------------------------------------------------------------------
  Friend Function mod_Convert_BinaryToDecimal(ByVal sBinValue As String) As Double

    ' Initialize value
    Dim dDecimalValue As Double = 0

    Dim iBinLenth As Integer = sBinValue.Length
    Dim iBinSeqence As Integer = 0

    ' Calculate Decimal Value
    For i As Integer = 1 To iBinLenth Step 1
      ' Digits are read from the right. Any digit other than 0 counts as 1, and a non-digit
      ' character throws. "101" gives 5, and an empty string gives 0.
      iBinSeqence = Convert.ToInt32(sBinValue.Substring(iBinLenth - 1, 1))
      iBinLenth -= 1
      If Not iBinSeqence = 0 Then
        dDecimalValue += 2 ^ (i - 1)
      End If
    Next

    Return dDecimalValue
  End Function
#End Region

#Region "Short names, as the decoders and forms of the older module versions call these functions"
  Friend Function FSPStringIntoInteger(ByVal FSPNumberAsString As String) As Integer
    Return mod_Convert_FSPStringIntoInteger(FSPNumberAsString)
  End Function

  Friend Function IntegerToDouble32BitScale(ByVal iInput As Integer) As Double
    Return mod_Convert_IntegerToDouble32BitScale(iInput)
  End Function

  Friend Function LongToHexString(ByVal l As Long, ByVal iLengthOfStringInNibbles As Integer) As String
    Return mod_Convert_LongToHexString(l, iLengthOfStringInNibbles)
  End Function

  Friend Function DoubleToHexString(ByVal dDoubleValue As Double, ByVal iLengthOfHexStringInNibble As Integer, Optional ByVal dMaxValue As Double = 11, Optional ByVal dMinValue As Double = -11, Optional ByVal iNmbOfBitsForBitSignificance As Integer = 32, Optional ByVal dBitSignificance As Double = 5.122274161577754E-09) As String
    Return mod_Convert_DoubleToHexString(dDoubleValue, iLengthOfHexStringInNibble, dMaxValue, dMinValue, iNmbOfBitsForBitSignificance, dBitSignificance)
  End Function

  Friend Function StringToDouble(ByVal sStringValue As String) As Double
    Return mod_Convert_StringToDouble(sStringValue)
  End Function
#End Region

End Module
End Namespace
