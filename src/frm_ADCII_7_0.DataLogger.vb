' Copies this form's latest module readings into the shared data logger channel table, so that
' channels assigned to this form carry the form's current values. For each slot from 1 to 20 it
' checks whether the slot is in use and owned by this form. If so, it picks the form field that
' matches the slot's channel name and writes that value into the slot, with a fixed unit and a
' display format string. The table is shared state. The form fields are only copied, so they must
' hold fresh readings before the call or the logger gets the previous ones.
Imports NationalInstruments.NI4882

Imports System
Imports System.Drawing
Imports System.Net.WebRequestMethods
Imports ZedGraph
Imports System.Windows.Forms.DataVisualization.Charting
Namespace Power_Config_Advanced
Partial Friend Class frm_ADCII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IpsModuleName, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Declaration of types"

#End Region

#Region "Declaration of private data attributes"

#End Region

#Region "Declaration of public data attributes"

#End Region

#Region "Declaration of types"

#End Region

#Region "Declaration of private functions"
    ''' <summary>
    ''' Refreshes every active channel slot owned by this form in place and returns nothing. Slots
    ''' owned by other forms, or not in use, are left exactly as they were.
    ''' </summary>
    Private Sub DataLogger_Fill()
        Dim intChCounter As Integer
        ' Counting starts at 1, so element 0 of the table is never read or written. The table must
        ' have an upper bound of at least 20, or the loop throws IndexOutOfRangeException.
        intChCounter = 1
        While intChCounter <= 20
            ' Ownership is a substring test on the form's Name, so an owner string that is any
            ' part of this form's name claims the slot. VB's And evaluates both operands, so
            ' Contains runs even for unused slots and throws ArgumentNullException if that slot's
            ' owner string is Nothing.
            If FriendGlobal_strctDataLogger(intChCounter).bDLChannelInUse And Name.Contains(FriendGlobal_strctDataLogger(intChCounter).sDLChannelInUseByThisForm) Then

                ' The channel name must equal one of the Case literals, including the comma
                ' decimal separators and spacing. A name with no match falls through with no Case
                ' Else, so the slot keeps its earlier value, unit and format.
                Select Case FriendGlobal_strctDataLogger(intChCounter).sDLCurrentChannelName
                    ' Supply rails use "0.00", which rounds to two decimals; for example, a
                    ' reading of 1.236 renders as "1.24".
                    Case "+1,2V supply"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.00"

                    Case "+2,5V supply"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.00"

                    Case "+3,3V supply"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.00"

                    Case "+5,0V supply"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.00"

                    Case "+12,0V supply"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.00"

                    Case "-12,0V supply"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.00"

                    Case "+2,75 supply (Vref)"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.00"

                    ' The four comparator threshold channels and the four comparator input
                    ' channels that follow use "0.000". A value of 0.12345 therefore renders as
                    ' "0.123", one more decimal than the supply rails.
                    Case "Comp. direct value thresh. pos."
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dThresholdAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.000"

                    Case "Comp. filtered value thresh. pos."
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dThresholdAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.000"

                    Case "Comp. direct value thresh. neg."
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dThresholdAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.000"

                    Case "Comp. filtered value thresh. neg."
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dThresholdAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.000"

                    Case "Comp. direct value pos."
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dInputAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.000"

                    Case "Comp. filtered value pos."
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dInputAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.000"

                    Case "Comp. direct value neg."
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dInputAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.000"

                    Case "Comp. filtered value neg."
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dInputAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "0.000"

                    ' The four temperature channels use "00", which shows whole degrees padded to
                    ' at least two digits. For example, 7.6 renders as "08" after rounding, and
                    ' 123.4 renders as "123".
                    Case "Temperature environment"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dEnvironmentTemperatureValue
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "00"

                    Case "Temperature regulator"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dAnalogRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "00"

                    Case "Temperature FPGA"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dDigitalRegulatorTemperatureValue
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "00"

                    Case "Temperature ADC frontend"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dADCTemperatureValue
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "00"

                    ' The main ADC reading uses "00.000000", which forces two integer digits and
                    ' six decimals. For example, 1.5 renders as "01.500000", and -0.25 renders as
                    ' "-00.250000".
                    Case "Main 18Bit ADC"
                        FriendGlobal_strctDataLogger(intChCounter).dDLCurrentChannelValue = dMainADCValue
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(intChCounter).sDLChannelValueFormat = "00.000000"

                End Select
            End If
            ' This is the only advance of the counter. Without it the While condition stays true
            ' and the loop never ends, which would lock the calling thread.
            intChCounter += 1
        End While
    End Sub

#End Region


End Class
End Namespace
