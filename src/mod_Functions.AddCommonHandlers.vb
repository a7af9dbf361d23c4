' Wires change notifications onto the editable controls of a form's tab pages, so that user edits
' reach either a caller-supplied handler or the module method
' mod_Functions_SetAsteriskInFormTitelText. The single function walks the TabControls placed
' directly on the form, then their TabPages, then the controls on each page. Plain TextBox,
' ComboBox and CheckBox controls get the caller's handler, while UserControls are opened and
' searched again. Inside a UserControl, one pass covers standard inputs and one level of GroupBox
' contents, and a second pass matches nested ACU_Controls user controls by exact type and
' subscribes their evt_UserChangedControlSettings. Handlers are only added, never removed, so each
' further call on the same form subscribes every matched event again, and the handler then runs
' once per subscription.
Imports System.Windows.Forms

Namespace Power_Config_Advanced
Partial Module mod_Functions

    ''' <summary>
    ''' Only controls that already exist on frmActiveForm at the time of the call are hooked, and
    ''' controls added later get no handler. _handler receives the sender control and EventArgs from
    ''' whichever of TextChanged, SelectedIndexChanged or CheckedChanged fired.
    ''' </summary>
    Friend Function mod_Functions_AddCommonHandlers(ByVal frmActiveForm As Form, ByVal _handler As EventHandler) As Boolean

        ' Only TabControls that are direct children of the form are found, so a TabControl inside
        ' a Panel, a SplitContainer or another TabPage is not searched. A form with no TabControl
        ' leaves everything unhooked without any error.
        For Each tc As TabControl In frmActiveForm.Controls.OfType(Of TabControl)()
            ' OfType filters the TabControl's collection down to TabPages, so each page is visited
            ' once, in collection order.
            For Each tp As TabPage In tc.Controls.OfType(Of TabPage)()
                ' Each direct child of the page takes exactly one of two branches: UserControls
                ' are searched inside, and everything else is tested against the three standard
                ' input types further down.
                For Each ctrl As Control In tp.Controls
                    ' The UserControl's own events are not hooked here. Only its children are, in
                    ' two separate passes over the same Controls collection.
                    If TypeOf ctrl Is UserControl Then

                        ' loop throu all controls in UT_Classifier-Control
                        For Each subCtrl As Control In ctrl.Controls

                            ' add handler according to type
                            If (TypeOf subCtrl Is System.Windows.Forms.TextBox) Then
                                ' DirectCast is valid because the TypeOf test has just confirmed
                                ' the type. TextChanged also fires when code assigns Text, so
                                ' values loaded into the form after this call reach _handler as
                                ' well.
                                AddHandler DirectCast(subCtrl, TextBox).TextChanged, _handler
                            End If

                            If (TypeOf subCtrl Is System.Windows.Forms.ComboBox) Then
                                ' SelectedIndexChanged also fires when code sets SelectedIndex, so
                                ' selections made by code after this call are reported to _handler
                                ' just like user choices.
                                AddHandler DirectCast(subCtrl, ComboBox).SelectedIndexChanged, _handler
                            End If

                            If (TypeOf subCtrl Is System.Windows.Forms.CheckBox) Then

                                ' ignore all Expand Controls (used for toggle expand / minimize function
                                If Not subCtrl.Name.Contains("ExpandControl") Then
                                    AddHandler DirectCast(subCtrl, CheckBox).CheckedChanged, _handler
                                End If

                            End If

                            ' Only one level inside a GroupBox is searched.
                            ' Of the ACU controls, only MuxControl and
                            ' ComparatorControl are hooked here.
                            If (TypeOf subCtrl Is System.Windows.Forms.GroupBox) Then

                                ' subcontrols of GroupBox
                                For Each subCtrlInGroup As Control In subCtrl.Controls

                                    ' Mux-Control
                                    If (TypeOf subCtrlInGroup Is ACU_Controls.MuxControl) Then
                                        ' ACU controls found in a GroupBox are wired to the module
                                        ' method, not to _handler, so the caller's handler never
                                        ' hears about their changes.
                                        AddHandler DirectCast(subCtrlInGroup, ACU_Controls.MuxControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    End If

                                    ' Comparator-Control
                                    If (TypeOf subCtrlInGroup Is ACU_Controls.ComparatorControl) Then
                                        AddHandler DirectCast(subCtrlInGroup, ACU_Controls.ComparatorControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    End If

                                    ' Type = ComboBox
                                    If (TypeOf subCtrlInGroup Is System.Windows.Forms.ComboBox) Then
                                        ' The GroupBox pass repeats the standard-control rules of
                                        ' the level above. A container nested inside the GroupBox
                                        ' is not opened, so inputs two levels down stay unhooked.
                                        AddHandler DirectCast(subCtrlInGroup, ComboBox).SelectedIndexChanged, _handler
                                    End If

                                    ' Type = TextBox
                                    If (TypeOf subCtrlInGroup Is System.Windows.Forms.TextBox) Then
                                        AddHandler DirectCast(subCtrlInGroup, TextBox).TextChanged, _handler
                                    End If

                                    ' Type = CheckBox (Expand Controls ignored)
                                    If (TypeOf subCtrlInGroup Is System.Windows.Forms.CheckBox) AndAlso Not subCtrlInGroup.Name.Contains("ExpandControl") Then
                                        AddHandler DirectCast(subCtrlInGroup, CheckBox).CheckedChanged, _handler
                                    End If

                                Next

                            End If

                        Next

                        ' loop throu all controls in UT_Parameter-Control
                        For Each subCtrl As Control In ctrl.Controls

                            ' This second pass looks only at UserControls that are direct children
                            ' of ctrl. A UserControl inside a GroupBox is not seen here, because
                            ' GroupBox contents were handled in the first pass.
                            If (TypeOf subCtrl Is UserControl) Then

                                ' Case GetType compares Type objects for equality, so only the
                                ' exact listed classes match. A class derived from one of them, or
                                ' any unlisted UserControl, falls through with no handler and no
                                ' error. A new control type needs its own Case here to be wired at
                                ' all.
                                Select Case subCtrl.GetType

                                    Case GetType(ACU_Controls.BitControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.BitControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.CoeffSelector_7_1)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.CoeffSelector_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    ' ComparatorControl and MuxControl appear both here and in the
                                    ' GroupBox pass. Each instance is reached by only one of the
                                    ' two, depending on whether its parent is ctrl itself or a
                                    ' GroupBox.
                                    Case GetType(ACU_Controls.ComparatorControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.ComparatorControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.DifferenceMultiplierControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.DifferenceMultiplierControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.InterlocklistControlVII)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.InterlocklistControlVII).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.InterlocklistControlVII_7_1)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.InterlocklistControlVII_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.LevelDetectorControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.LevelDetectorControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.LimitControllerControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.LimitControllerControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.MinMaxControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.MinMaxControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.MuxControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.MuxControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.PIControllerControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.PIControllerControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.PIControllerControl_7_1)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.PIControllerControl_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.PilotControllerControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.PilotControllerControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.PWMControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.PWMControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.PWMControlVariableFrequenz)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.PWMControlVariableFrequenz).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    ' The numbered variants such as _7_1, _7_2 and _7_3 are
                                    ' distinct types to GetType, so each one needs its own Case
                                    ' even though the base-named class is already listed.
                                    Case GetType(ACU_Controls.PWMControlVariableFrequenz_7_1)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.PWMControlVariableFrequenz_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.PWMControlVariableFrequenz_7_2)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.PWMControlVariableFrequenz_7_2).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.PWMControlVariableFrequenz_7_3)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.PWMControlVariableFrequenz_7_3).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.SerialCom)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.SerialCom).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.SlopeLimiterControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.SlopeLimiterControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.SlopeLimiterControl_7_1)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.SlopeLimiterControl_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.StaticConverterControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.StaticConverterControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.TreshholdComparatorControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.TreshholdComparatorControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.TS1MU1SetValGenControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.TS1MU1SetValGenControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.UdCorrectionControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.UdCorrectionControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.ValueControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.ValueControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.WaterMeasurementControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.WaterMeasurementControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.WaterMeasurementControl_7_0)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.WaterMeasurementControl_7_0).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.WaterValveControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.WaterValveControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.ZFC_PWM_Control)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.ZFC_PWM_Control).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.ZFCCmdGenControl)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.ZFCCmdGenControl).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                    Case GetType(ACU_Controls.ZFCCmdGenControl_7_1)
                                        AddHandler DirectCast(subCtrl, ACU_Controls.ZFCCmdGenControl_7_1).evt_UserChangedControlSettings, AddressOf mod_Functions_SetAsteriskInFormTitelText
                                End Select

                            End If

                        Next

                    Else

                        ' add handler according to type
                        If (TypeOf ctrl Is System.Windows.Forms.TextBox) Then
                            ' TextChanged is declared on Control itself, so no cast is needed
                            ' here, unlike the ComboBox and CheckBox events below.
                            AddHandler ctrl.TextChanged, _handler
                        End If

                        If (TypeOf ctrl Is System.Windows.Forms.ComboBox) Then
                            AddHandler DirectCast(ctrl, ComboBox).SelectedIndexChanged, _handler
                        End If

                        ' At this page level the ExpandControl name filter is not applied, so a
                        ' page-level CheckBox whose name contains ExpandControl is still hooked to
                        ' _handler.
                        If (TypeOf ctrl Is System.Windows.Forms.CheckBox) Then
                            AddHandler DirectCast(ctrl, CheckBox).CheckedChanged, _handler
                        End If

                    End If

                Next

            Next tp

        Next tc

    End Function

End Module
End Namespace
