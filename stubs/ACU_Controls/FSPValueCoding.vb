' Stand-in for the value coding that the ACU_Controls library (the maker's control library, not served by any
' registry) uses inside its controls: it turns the values shown in the controls into the hex text of the FSP data
' that the forms send. Written from the program's own coding (mod_Convert): voltages are two's complement numbers
' of 32 bits where 11 V is 2^31, and the module's 24-bit values are the upper six nibbles of them.
Imports System.Globalization

Namespace ACU_Controls

    ''' <summary>
    ''' Hex coding of the FSP values of the water, PWM, ZFC and set-value controls.
    ''' </summary>
    Friend Module FSPValueCoding

        ''' <summary>Volts of one bit of the 32-bit scale: 22 V over 2^32.</summary>
        Friend Const cdVoltLSB_32Bits As Double = 5.122274161577754E-09

#Region "Function f_sVoltToHex(ByVal dVolt As Double, ByVal iNibbles As Integer) As String"
        ''' <summary>
        ''' A voltage as the high-order nibbles of its 32-bit two's complement code (6 nibbles give the 24-bit
        ''' value the module reads back as "XXXXXX" &amp; "00"). Values beyond the scale take its end.
        ''' </summary>
        Friend Function f_sVoltToHex(ByVal dVolt As Double, ByVal iNibbles As Integer) As String
            Dim lCode As Long = CLng(Math.Round(dVolt / cdVoltLSB_32Bits))
            lCode = Math.Max(Math.Min(lCode, Integer.MaxValue), Integer.MinValue)
            Return (lCode And &HFFFFFFFFL).ToString("X8").Substring(0, iNibbles)
        End Function
#End Region

#Region "Function f_sLongToHex(ByVal lValue As Long, ByVal iNibbles As Integer) As String"
        ''' <summary>A whole number as iNibbles hex digits; a value too large for them takes the largest one.</summary>
        Friend Function f_sLongToHex(ByVal lValue As Long, ByVal iNibbles As Integer) As String
            Dim lMax As Long = (1L << (4 * iNibbles)) - 1
            lValue = Math.Max(Math.Min(lValue, lMax), 0)
            Return lValue.ToString("X" & iNibbles.ToString(CultureInfo.InvariantCulture))
        End Function
#End Region

#Region "Function f_bTryParseDouble(ByVal sText As String, ByRef dValue As Double) As Boolean"
        ''' <summary>Reads a number typed with a decimal comma or point.</summary>
        Friend Function f_bTryParseDouble(ByVal sText As String, ByRef dValue As Double) As Boolean
            Return Double.TryParse(If(sText, "").Trim().Replace(","c, "."c), NumberStyles.Float, CultureInfo.InvariantCulture, dValue)
        End Function
#End Region

    End Module

End Namespace
