' Stand-in for ZFCCmdGenControl of the ACU_Controls library (the maker's control library, not served by any
' registry), written from how src/ uses it: the command generation of the ZFC modules 7_0 to 7_2. It is
' ZFCCmdGenControl_7_1 (comparators and delays) with the two input selections of the command generator, whose
' lists the forms fill and whose indexes they send as FSP088.
Namespace ACU_Controls

    ''' <summary>
    ''' Command generation of a ZFC module with its two input selections.
    ''' </summary>
    Public Class ZFCCmdGenControl
        Inherits ZFCCmdGenControl_7_1

        Private ReadOnly cbo_mco_CmdGenInpu1tSel As ComboBox
        Private ReadOnly cbo_mco_CmdGenInpu2tSel As ComboBox

        Public Sub New()
            cbo_mco_CmdGenInpu1tSel = AddChoiceField("Input 1")
            cbo_mco_CmdGenInpu2tSel = AddChoiceField("Input 2")
        End Sub

        Public ReadOnly Property pcbo_mco_CmdGenInpu1tSel_Items As ComboBox.ObjectCollection
            Get
                Return cbo_mco_CmdGenInpu1tSel.Items
            End Get
        End Property

        Public ReadOnly Property pcbo_mco_CmdGenInpu2tSel_Items As ComboBox.ObjectCollection
            Get
                Return cbo_mco_CmdGenInpu2tSel.Items
            End Get
        End Property

        Public Property pi_mco_CmdGenInpu1tSel_SelectedIndex As Integer
            Get
                Return cbo_mco_CmdGenInpu1tSel.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_mco_CmdGenInpu1tSel, value)
            End Set
        End Property

        Public Property pi_mco_CmdGenInpu2tSel_SelectedIndex As Integer
            Get
                Return cbo_mco_CmdGenInpu2tSel.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_mco_CmdGenInpu2tSel, value)
            End Set
        End Property

        Public ReadOnly Property ps_mco_CmdGenInpu1tSel_SelectedItem As String
            Get
                Return GetChoiceItem(cbo_mco_CmdGenInpu1tSel)
            End Get
        End Property

        Public ReadOnly Property ps_mco_CmdGenInpu2tSel_SelectedItem As String
            Get
                Return GetChoiceItem(cbo_mco_CmdGenInpu2tSel)
            End Get
        End Property

    End Class

End Namespace
