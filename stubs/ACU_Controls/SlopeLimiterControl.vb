' Stand-in for ACU_Controls.SlopeLimiterControl (the maker's control library, not served by any registry), written from
' how src/ uses it: the slope limiter of a controller's set value, with five ramp rise times (A to E, each with its
' time range), the four thresholds between them, the output limits and the lock flags. The forms send it as
' FSPxx_SlopeLimiter; the module decoders in src/ read the layout that f_sFSPxx_SlopeLimiter_Settings builds.
Namespace ACU_Controls

    Public Class SlopeLimiterControl
        Inherits ACUControllerControlBase

#Region "Fields"
        ''' <summary>Rise time of a ramp for a field value of 1 (the module counts 10^8 * 22 / 2^20 / field).</summary>
        Private Const cdRiseTimeOfFieldValue1 As Double = 100000000.0 * 22 / 1048576
        Private ReadOnly chk_ExpertMode As CheckBox
        Private ReadOnly chk_LockValue As CheckBox
        Private ReadOnly chk_CurrentEqualSignalInactive As CheckBox
        Private ReadOnly fld_RampRiseTime(4) As NumberField
        Private ReadOnly cbo_RiseTimeUnit(4) As ComboBox
        Private ReadOnly fld_Threshold(3) As NumberField
        Private ReadOnly fld_UoMax As NumberField
        Private ReadOnly fld_UoMin As NumberField
#End Region

        Public Sub New()
            chk_ExpertMode = AddFlagField("Expert mode")
            chk_LockValue = AddFlagField("Lock value")
            chk_CurrentEqualSignalInactive = AddFlagField("Current equal signal inactive")
            For i As Integer = 0 To 4
                fld_RampRiseTime(i) = AddNumberField("Rise time " & "ABCDE".Chars(i), "0.000", False)
                fld_RampRiseTime(i).dMin = 0
                fld_RampRiseTime(i).dMax = 10000
                cbo_RiseTimeUnit(i) = AddChoiceField("Time unit " & "ABCDE".Chars(i), "ms", "s")
                SetChoice(cbo_RiseTimeUnit(i), 0)
                If i < 4 Then fld_Threshold(i) = AddNumberField("Threshold " & "ABCD".Chars(i) & " [V]", "0.000")
            Next
            fld_UoMax = AddNumberField("Uo max [V]", "0.000")
            fld_UoMin = AddNumberField("Uo min [V]", "0.000")
            AddHandler chk_ExpertMode.CheckedChanged, Sub() ps_ExpertModeCheck()
            ps_ExpertModeCheck()
        End Sub

        ''' <summary>Shows ramps B to E and the thresholds only in expert mode; otherwise ramp A is the only ramp.</summary>
        Public Sub ps_ExpertModeCheck()
            For i As Integer = 1 To 4
                ShowRow(fld_RampRiseTime(i), chk_ExpertMode.Checked)
                ShowRow(cbo_RiseTimeUnit(i), chk_ExpertMode.Checked)
            Next
            For Each fld As NumberField In fld_Threshold
                ShowRow(fld, chk_ExpertMode.Checked)
            Next
        End Sub

        ''' <summary>Hides the rows of the lock flags (the variant without them).</summary>
        Protected Sub HideLockFlags()
            ShowRow(chk_LockValue, False)
            ShowRow(chk_CurrentEqualSignalInactive, False)
        End Sub

        ''' <summary>Shows or hides the expert mode check box.</summary>
        Protected Sub ShowExpertModeCheckBox(ByVal bVisible As Boolean)
            ShowRow(chk_ExpertMode, bVisible)
        End Sub

        Protected Function IsExpertModeCheckBoxShown() As Boolean
            Return IsRowShown(chk_ExpertMode)
        End Function

#Region "Properties"
        Public Property pbchk_ExpertMode As Boolean
            Get
                Return chk_ExpertMode.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_ExpertMode, value)
            End Set
        End Property

        Public Property pbLockValue As Boolean
            Get
                Return chk_LockValue.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_LockValue, value)
            End Set
        End Property

        Public Property pbCurrentEqualSignalInactive As Boolean
            Get
                Return chk_CurrentEqualSignalInactive.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_CurrentEqualSignalInactive, value)
            End Set
        End Property

        ''' <summary>Longest rise time the user may enter.</summary>
        Public Property pdRampRiseTimeMaxValue As Double
            Get
                Return fld_RampRiseTime(0).dMax
            End Get
            Set(value As Double)
                For Each fld As NumberField In fld_RampRiseTime
                    fld.dMax = value
                Next
            End Set
        End Property

        Public Property pdRampRiseTime_A As Double
            Get
                Return fld_RampRiseTime(0).Value
            End Get
            Set(value As Double)
                fld_RampRiseTime(0).Value = value
            End Set
        End Property

        Public Property pdRampRiseTime_B As Double
            Get
                Return fld_RampRiseTime(1).Value
            End Get
            Set(value As Double)
                fld_RampRiseTime(1).Value = value
            End Set
        End Property

        Public Property pdRampRiseTime_C As Double
            Get
                Return fld_RampRiseTime(2).Value
            End Get
            Set(value As Double)
                fld_RampRiseTime(2).Value = value
            End Set
        End Property

        Public Property pdRampRiseTime_D As Double
            Get
                Return fld_RampRiseTime(3).Value
            End Get
            Set(value As Double)
                fld_RampRiseTime(3).Value = value
            End Set
        End Property

        Public Property pdRampRiseTime_E As Double
            Get
                Return fld_RampRiseTime(4).Value
            End Get
            Set(value As Double)
                fld_RampRiseTime(4).Value = value
            End Set
        End Property

        Public Property piRiseTimeUnit_A As Integer
            Get
                Return cbo_RiseTimeUnit(0).SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_RiseTimeUnit(0), value)
            End Set
        End Property

        Public Property piRiseTimeUnit_B As Integer
            Get
                Return cbo_RiseTimeUnit(1).SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_RiseTimeUnit(1), value)
            End Set
        End Property

        Public Property piRiseTimeUnit_C As Integer
            Get
                Return cbo_RiseTimeUnit(2).SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_RiseTimeUnit(2), value)
            End Set
        End Property

        Public Property piRiseTimeUnit_D As Integer
            Get
                Return cbo_RiseTimeUnit(3).SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_RiseTimeUnit(3), value)
            End Set
        End Property

        Public Property piRiseTimeUnit_E As Integer
            Get
                Return cbo_RiseTimeUnit(4).SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_RiseTimeUnit(4), value)
            End Set
        End Property

        Public Property pdThreshold_A As Double
            Get
                Return fld_Threshold(0).Value
            End Get
            Set(value As Double)
                fld_Threshold(0).Value = value
            End Set
        End Property

        Public Property pdThreshold_B As Double
            Get
                Return fld_Threshold(1).Value
            End Get
            Set(value As Double)
                fld_Threshold(1).Value = value
            End Set
        End Property

        Public Property pdThreshold_C As Double
            Get
                Return fld_Threshold(2).Value
            End Get
            Set(value As Double)
                fld_Threshold(2).Value = value
            End Set
        End Property

        Public Property pdThreshold_D As Double
            Get
                Return fld_Threshold(3).Value
            End Get
            Set(value As Double)
                fld_Threshold(3).Value = value
            End Set
        End Property

        Public Property pdUoMaxValue As Double
            Get
                Return fld_UoMax.Value
            End Get
            Set(value As Double)
                fld_UoMax.Value = value
            End Set
        End Property

        Public Property pdUoMinValue As Double
            Get
                Return fld_UoMin.Value
            End Get
            Set(value As Double)
                fld_UoMin.Value = value
            End Set
        End Property
#End Region

#Region "FSP data"
        ''' <summary>
        ''' Two flag nibbles (first: time range bits of E, D, C, B from bit 3 down; second: bit 3 time range of A, bit 2
        ''' expert mode, bit 1 current equal signal inactive, bit 0 lock), the thresholds D, C, B, A (16 bits each), the
        ''' ramps E, D, C, B, A (24-bit field each) and the output limits (upper, lower, 24 bits each). Outside expert
        ''' mode ramp A is the only ramp: B to D go as 0 and E as A, as the decoders read it back.
        ''' </summary>
        Public Function f_sFSPxx_SlopeLimiter_Settings() As String
            Dim bExpert As Boolean = pbchk_ExpertMode
            Dim dTime(4) As Double
            Dim iUnit(4) As Integer
            For i As Integer = 0 To 4
                If bExpert OrElse i = 0 Then
                    dTime(i) = fld_RampRiseTime(i).Value
                    iUnit(i) = Math.Max(0, cbo_RiseTimeUnit(i).SelectedIndex)
                End If
            Next
            If Not bExpert Then
                dTime(4) = dTime(0)
                iUnit(4) = iUnit(0)
            End If

            Dim iFlagsHigh As Integer = (iUnit(4) << 3) Or (iUnit(3) << 2) Or (iUnit(2) << 1) Or iUnit(1)
            Dim iFlagsLow As Integer = (iUnit(0) << 3) Or If(bExpert, 4, 0) Or If(pbCurrentEqualSignalInactive, 2, 0) Or If(pbLockValue, 1, 0)
            Dim sData As String = iFlagsHigh.ToString("X") & iFlagsLow.ToString("X")
            For i As Integer = 3 To 0 Step -1
                sData &= f_sAnalog16Bits(fld_Threshold(i).Value)
            Next
            For i As Integer = 4 To 0 Step -1
                sData &= f_sRampField(dTime(i), iUnit(i))
            Next
            Return sData & f_sAnalog24Bits(pdUoMaxValue) & f_sAnalog24Bits(pdUoMinValue)
        End Function

        ''' <summary>A rise time as the module's 24-bit ramp field; time range 1 counts in thousandfold steps.</summary>
        Private Shared Function f_sRampField(ByVal dRiseTime As Double, ByVal iUnit As Integer) As String
            If dRiseTime <= 0 Then Return "000000"
            Dim dScale As Double = If(iUnit = 1, 1000, 1)
            Return f_sUnsignedHex(Math.Max(1, cdRiseTimeOfFieldValue1 * dScale / dRiseTime), 6)
        End Function
#End Region

    End Class

End Namespace
