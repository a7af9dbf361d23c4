' Stand-in for ACU_Controls.StaticConverterControl (the maker's control library, not served by any registry), written
' from how src/ uses it: the firing of a static (thyristor) converter with two systems (0 and 30 degrees), a global
' shift, a shift per system and per phase L1 to L3, the controller block value, the rear end position and the sync
' edge selection. The forms send the shifts as FSPxxx_SR_..._Shift_Value and the two values in FSPxxx_SR_Configword
' after their own flag byte.
Namespace ACU_Controls

    Public Class StaticConverterControl
        Inherits ACUControllerControlBase

#Region "Fields"
        Private ReadOnly chk_SyncEdgeMux As CheckBox
        Private ReadOnly fld_ControllerBlockValue As NumberField
        Private ReadOnly fld_RearEndpos As NumberField
        Private ReadOnly fld_Global_ShiftValue As NumberField
        Private ReadOnly fld_Global_System_1_ShiftValue As NumberField
        Private ReadOnly fld_L1_System_1_ShiftValue As NumberField
        Private ReadOnly fld_L2_System_1_ShiftValue As NumberField
        Private ReadOnly fld_L3_System_1_ShiftValue As NumberField
        Private ReadOnly fld_Global_System_2_ShiftValue As NumberField
        Private ReadOnly fld_L1_System_2_ShiftValue As NumberField
        Private ReadOnly fld_L2_System_2_ShiftValue As NumberField
        Private ReadOnly fld_L3_System_2_ShiftValue As NumberField
#End Region

        Public Sub New()
            chk_SyncEdgeMux = AddFlagField("Sync on other edge")
            fld_ControllerBlockValue = AddNumberField("Blockvalue [V]", "0.000")
            fld_RearEndpos = AddNumberField("Rear endpos [V]", "0.000")
            fld_Global_ShiftValue = AddShiftField("Global shift")
            fld_Global_System_1_ShiftValue = AddShiftField("System 1 shift")
            fld_L1_System_1_ShiftValue = AddShiftField("System 1 L1 shift")
            fld_L2_System_1_ShiftValue = AddShiftField("System 1 L2 shift")
            fld_L3_System_1_ShiftValue = AddShiftField("System 1 L3 shift")
            fld_Global_System_2_ShiftValue = AddShiftField("System 2 shift")
            fld_L1_System_2_ShiftValue = AddShiftField("System 2 L1 shift")
            fld_L2_System_2_ShiftValue = AddShiftField("System 2 L2 shift")
            fld_L3_System_2_ShiftValue = AddShiftField("System 2 L3 shift")
        End Sub

        ''' <summary>A shift in counts of the module, as a 24-bit field holds it.</summary>
        Private Function AddShiftField(ByVal sCaption As String) As NumberField
            Dim fld As NumberField = AddNumberField(sCaption, "0", False)
            fld.dMin = 0
            fld.dMax = &HFFFFFF
            Return fld
        End Function

#Region "Properties"
        Public Property pbSyncEdgeMux As Boolean
            Get
                Return chk_SyncEdgeMux.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_SyncEdgeMux, value)
            End Set
        End Property

        Public Property pdControllerBlockValue As Double
            Get
                Return fld_ControllerBlockValue.Value
            End Get
            Set(value As Double)
                fld_ControllerBlockValue.Value = value
            End Set
        End Property

        Public Property psControllerBlockValueLabelText As String
            Get
                Return fld_ControllerBlockValue.lbl.Text
            End Get
            Set(value As String)
                fld_ControllerBlockValue.lbl.Text = value
            End Set
        End Property

        Public Property pdRearEndpos As Double
            Get
                Return fld_RearEndpos.Value
            End Get
            Set(value As Double)
                fld_RearEndpos.Value = value
            End Set
        End Property

        Public Property psRearEndposLabelText As String
            Get
                Return fld_RearEndpos.lbl.Text
            End Get
            Set(value As String)
                fld_RearEndpos.lbl.Text = value
            End Set
        End Property

        Public Property plGlobal_ShiftValue As Long
            Get
                Return CType(fld_Global_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_Global_ShiftValue.Value = value
            End Set
        End Property

        Public Property plGlobal_System_1_ShiftValue As Long
            Get
                Return CType(fld_Global_System_1_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_Global_System_1_ShiftValue.Value = value
            End Set
        End Property

        Public Property plL1_System_1_ShiftValue As Long
            Get
                Return CType(fld_L1_System_1_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_L1_System_1_ShiftValue.Value = value
            End Set
        End Property

        Public Property plL2_System_1_ShiftValue As Long
            Get
                Return CType(fld_L2_System_1_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_L2_System_1_ShiftValue.Value = value
            End Set
        End Property

        Public Property plL3_System_1_ShiftValue As Long
            Get
                Return CType(fld_L3_System_1_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_L3_System_1_ShiftValue.Value = value
            End Set
        End Property

        Public Property plGlobal_System_2_ShiftValue As Long
            Get
                Return CType(fld_Global_System_2_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_Global_System_2_ShiftValue.Value = value
            End Set
        End Property

        Public Property plL1_System_2_ShiftValue As Long
            Get
                Return CType(fld_L1_System_2_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_L1_System_2_ShiftValue.Value = value
            End Set
        End Property

        Public Property plL2_System_2_ShiftValue As Long
            Get
                Return CType(fld_L2_System_2_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_L2_System_2_ShiftValue.Value = value
            End Set
        End Property

        Public Property plL3_System_2_ShiftValue As Long
            Get
                Return CType(fld_L3_System_2_ShiftValue.Value, Long)
            End Get
            Set(value As Long)
                fld_L3_System_2_ShiftValue.Value = value
            End Set
        End Property
#End Region

#Region "FSP data"
        ''' <summary>The controller block value, then the rear end position, 24 bits each.</summary>
        Public Function f_sFSPxxx_ConfigWord() As String
            Return f_sAnalog24Bits(pdControllerBlockValue) & f_sAnalog24Bits(pdRearEndpos)
        End Function

        Public Function f_sFSPxxx_GlobalShift() As String
            Return f_sUnsignedHex(plGlobal_ShiftValue, 6)
        End Function

        ''' <summary>System 1 (0 degrees): its shift, then the shifts of L1, L2 and L3, 24 bits each.</summary>
        Public Function f_sFSPxxx_SR_System_1__L1_L3_Shift_Value() As String
            Return f_sUnsignedHex(plGlobal_System_1_ShiftValue, 6) & f_sUnsignedHex(plL1_System_1_ShiftValue, 6) &
                f_sUnsignedHex(plL2_System_1_ShiftValue, 6) & f_sUnsignedHex(plL3_System_1_ShiftValue, 6)
        End Function

        ''' <summary>System 2 (30 degrees): its shift, then the shifts of L1, L2 and L3, 24 bits each.</summary>
        Public Function f_sFSPxxx_SR_System_2__L1_L3_Shift_Value() As String
            Return f_sUnsignedHex(plGlobal_System_2_ShiftValue, 6) & f_sUnsignedHex(plL1_System_2_ShiftValue, 6) &
                f_sUnsignedHex(plL2_System_2_ShiftValue, 6) & f_sUnsignedHex(plL3_System_2_ShiftValue, 6)
        End Function
#End Region

    End Class

End Namespace
