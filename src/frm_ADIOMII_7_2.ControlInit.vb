' Fills every multiplexer on the form with its list of selectable sources, greys the nibble
' labels, and sets the muxes and the PI controller to a collapsed state with index 0 "Disable"
' selected. It also reacts to three kinds of user action. A change to the module name rebuilds the
' interlock name prefix. Toggling the parameters checkbox recolours it and tells the main form.
' Start or end of an ADC calibration writes either a fixed source selection or the normal
' high-speed configuration to the module. The handlers share strctModulePosition, whose USI and
' module numbers identify the target module. In every mux, the items must be added before an index
' is selected.
Option Explicit On
Option Infer Off
Option Strict On
Imports System.Math
Imports System.Type

Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Several mux groups are found by name rather than by field. The designer name of the group's
    ''' first control loses its last character, and the digits 1..N are appended to it. This works
    ''' only while the names end in one digit, because idx.ToString("0") gives "1".."4". The indexer
    ''' searches only the direct children of the given tab page. If no control of that name exists
    ''' there, it returns Nothing, and the following member access throws a NullReferenceException.
    ''' Each line repeats the lookup, so renaming or moving a control breaks the whole method at the
    ''' first affected line.
    ''' </summary>
    Private Sub InitAllControls()
        ' This one prefix variable is reassigned three times, once for each group of muxes: the
        ' return channels, the high-speed inputs and the DACs.
        Dim cHighSpeedReturnChannelPreMuxOut                        As String
        Dim i                                                       As Integer
        Dim j                                                       As Integer
        Dim idx                                                     As Integer
        'cHighSpeedReturnChannelPreMuxOut
        'preparation of all "All highspeed return channels pre" multiplexers
        cHighSpeedReturnChannelPreMuxOut = HighSpeedReturnChannelPreMuxOut1.Name.Substring(0, HighSpeedReturnChannelPreMuxOut1.Name.Length - 1)
        ' Greys the twelve labels lbl_Nibble00 to lbl_Nibble23 on the controller tab. j runs 0..2
        ' and i runs 0..3, so j=1, i=3 looks up "lbl_Nibble13". All twelve labels must exist
        ' directly on TabController_Configuration, or the DirectCast result is Nothing and setting
        ' BackColor throws.
        For j = 0 To 2
            For i = 0 To 3
                DirectCast(TabController_Configuration.Controls("lbl_Nibble" & j.ToString("0") & i.ToString("0")), Label).BackColor = ProjectWideConstants.cColorBackGray
            Next
        Next
        ' The prefix comes from "HighSpeedReturnChannelPreMuxOut1" minus its trailing "1", giving
        ' "HighSpeedReturnChannelPreMuxOut". idx 1..4 then addresses ...Out1 to ...Out4 on the USI
        ' high-speed tab. Each of the four receives the same eight-entry list, indices 0..7.
        For idx = 1 To 4
            ' Clearing first means a second call rebuilds the list instead of appending a
            ' duplicate set of entries.
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Main ADC Averaged Value")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value A")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value B")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value C")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value D")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Main ADC Value")
            ' Index 0 exists only because "Disable" was added first; setting the index before the
            ' items are added would point past an empty list.
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).piMuxSelectedIndex = 0
        Next idx
        'Action "Highspeed Output  Mux 1" : Assign "ADC Mux A Up"
        HighspeedOutputMuxControl1.pcboMuxItems.Clear()
        ' The position of each Add is the index the control reports, as the trailing comments
        ' record. Index 1 is this output's own primary source, "ADC Mux A Up". Indices 2..8 are
        ' the shared Up sources, and 9..11 the other three ADC muxes. This gives twelve entries,
        ' 0..11.
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC Mux A Up") 'Index "1"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Highspeed Input A Up") 'Index "2"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Highspeed Input B Up") 'Index "3"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Highspeed Input C Up") 'Index "4"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("C1 P Part Up") 'Index "5"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("C1 I Part Up") 'Index "6"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("C1 PI Part Up") 'Index "7"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("Function Gen Up") 'Index "8"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC Mux B Up") 'Index "9"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC Mux C Up") 'Index "10"
        HighspeedOutputMuxControl1.pcboMuxItems.Add("ADC Mux D Up") 'Index "11"
        ' Output muxes hide the expand button and the inverted-output checkbox, and start with
        ' expansion unchecked.
        HighspeedOutputMuxControl1.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl1.pbchk_ExpandControl = False
        HighspeedOutputMuxControl1.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl1.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 2" : Assign "ADC Mux A Dw"
        HighspeedOutputMuxControl2.pcboMuxItems.Clear()
        ' The even-numbered outputs (2, 4, 6) carry sixteen entries instead of twelve. Indices
        ' 1..8 are the Dw counterparts of the Up sources in the odd mux before it, and 9..15
        ' repeat the Up sources. The same index therefore names different sources in odd and even
        ' outputs, e.g. index 9 is "ADC Mux B Up" in mux 1 but "Highspeed Input A Up" in mux 2.
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("ADC Mux A Dw") 'Index "1"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input A Dw") 'Index "2"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input B Dw") 'Index "3"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input C Dw") 'Index "4"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 P Part Dw") 'Index "5"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 I Part Dw") 'Index "6"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 PI Part Dw") 'Index "7"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Function Gen Dw") 'Index "8"
        ' From index 9 on, the Up sources are listed. Index 12 is always the Up channel of this
        ' mux's own ADC mux, here "ADC Mux A Up".
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input A Up") 'Index "9"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input B Up") 'Index "10"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("Highspeed Input C Up") 'Index "11"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("ADC Mux A Up") 'Index "12"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 P Part Up") 'Index "13"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 I Part Up") 'Index "14"
        HighspeedOutputMuxControl2.pcboMuxItems.Add("C1 PI Part Up") 'Index "15"
        HighspeedOutputMuxControl2.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl2.pbchk_ExpandControl = False
        HighspeedOutputMuxControl2.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl2.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 3" : Assign "ADC Mux B Up"
        HighspeedOutputMuxControl3.pcboMuxItems.Clear()
        ' Same twelve-entry layout as output mux 1, except index 1 is "ADC Mux B Up". Indices
        ' 9..11 list the remaining ADC muxes A, C and D in alphabetical order.
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC Mux B Up") 'Index "1"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Highspeed Input A Up") 'Index "2"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Highspeed Input B Up") 'Index "3"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Highspeed Input C Up") 'Index "4"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("C1 P Part Up") 'Index "5"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("C1 I Part Up") 'Index "6"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("C1 PI Part Up") 'Index "7"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("Function Gen Up") 'Index "8"
        ' With B as the primary at index 1, index 9 becomes "ADC Mux A Up" here, where mux 1 has
        ' "ADC Mux B Up".
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC Mux A Up") 'Index "9"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC Mux C Up") 'Index "10"
        HighspeedOutputMuxControl3.pcboMuxItems.Add("ADC Mux D Up") 'Index "11"
        HighspeedOutputMuxControl3.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl3.pbchk_ExpandControl = False
        HighspeedOutputMuxControl3.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl3.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 4" : Assign "ADC Mux B Dw"
        HighspeedOutputMuxControl4.pcboMuxItems.Clear()
        ' Mirrors output mux 2 with ADC mux B in place of A: sixteen entries, Dw sources at 1..8,
        ' Up sources at 9..15.
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("ADC Mux B Dw") 'Index "1"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input A Dw") 'Index "2"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input B Dw") 'Index "3"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input C Dw") 'Index "4"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 P Part Dw") 'Index "5"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 I Part Dw") 'Index "6"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 PI Part Dw") 'Index "7"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Function Gen Dw") 'Index "8"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input A Up") 'Index "9"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input B Up") 'Index "10"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("Highspeed Input C Up") 'Index "11"
        ' Index 12 is "ADC Mux B Up", the same source that output mux 3 offers at index 1.
        HighspeedOutputMuxControl4.pcboMuxItems.Add("ADC Mux B Up") 'Index "12"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 P Part Up") 'Index "13"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 I Part Up") 'Index "14"
        HighspeedOutputMuxControl4.pcboMuxItems.Add("C1 PI Part Up") 'Index "15"
        HighspeedOutputMuxControl4.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl4.pbchk_ExpandControl = False
        HighspeedOutputMuxControl4.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl4.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 5" : Assign "ADC Mux C Up"
        HighspeedOutputMuxControl5.pcboMuxItems.Clear()
        ' Same twelve-entry layout, with "ADC Mux C Up" at index 1. Indices 9..11 are ADC muxes A,
        ' B and D.
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("ADC Mux C Up") 'Index "1"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Highspeed Input A Up") 'Index "2"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Highspeed Input B Up") 'Index "3"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Highspeed Input C Up") 'Index "4"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("C1 P Part Up") 'Index "5"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("C1 I Part Up") 'Index "6"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("C1 PI Part Up") 'Index "7"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("Function Gen Up") 'Index "8"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("ADC Mux A Up") 'Index "9"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("ADC Mux B Up") 'Index "10"
        HighspeedOutputMuxControl5.pcboMuxItems.Add("ADC Mux D Up") 'Index "11"
        HighspeedOutputMuxControl5.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl5.pbchk_ExpandControl = False
        HighspeedOutputMuxControl5.pbInvertedOutputCheckBoxVisible = False
        HighspeedOutputMuxControl5.piMuxSelectedIndex = 0 ' represents "Disable
        'Action "Highspeed Output  Mux 6" : Assign "ADC Mux C Dw"
        HighspeedOutputMuxControl6.pcboMuxItems.Clear()
        ' Mirrors output mux 2 for ADC mux C: sixteen entries, with "ADC Mux C Up" at index 12.
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Disable") 'Index "0"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("ADC Mux C Dw") 'Index "1"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input A Dw") 'Index "2"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input B Dw") 'Index "3"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input C Dw") 'Index "4"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 P Part Dw") 'Index "5"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 I Part Dw") 'Index "6"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 PI Part Dw") 'Index "7"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Function Gen Dw") 'Index "8"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input A Up") 'Index "9"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input B Up") 'Index "10"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("Highspeed Input C Up") 'Index "11"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("ADC Mux C Up") 'Index "12"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 P Part Up") 'Index "13"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 I Part Up") 'Index "14"
        HighspeedOutputMuxControl6.pcboMuxItems.Add("C1 PI Part Up") 'Index "15"
        HighspeedOutputMuxControl6.pbExpandControlButtonVisible = False
        HighspeedOutputMuxControl6.pbchk_ExpandControl = False
        HighspeedOutputMuxControl6.pbInvertedOutputCheckBoxVisible = False
        ' All six output muxes end on index 0, so none of them selects a source after
        ' initialisation.
        HighspeedOutputMuxControl6.piMuxSelectedIndex = 0 ' represents "Disable
        'preparation of all "Highspeed Input A"  multiplexers
        cHighSpeedReturnChannelPreMuxOut = MuxControl_HighspeedInput_1.Name.Substring(0, MuxControl_HighspeedInput_1.Name.Length - 1)
        ' The first control is named "MuxControl_HighspeedInput_1". Dropping the last character
        ' keeps the underscore, so idx 1..3 produces "MuxControl_HighspeedInput_1" to "_3". These
        ' three controls sit on the USI high-speed tab.
        For idx = 1 To 3
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            ' After "Disable" come three entries for each of HS USI 1..3, in the order 20b, Up
            ' 14b, Dw 14b. The index is therefore 1 + 3*(n-1) + k, with k = 0, 1, 2. For example,
            ' HS USI 2 Up 14b gives 1 + 3 + 1 = 5. There are ten entries, 0..9.
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 1 (BKP) 20b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 1 (BKP) Up 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 1 (BKP) Dw 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 2 (BKP) 20b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 2 (BKP) Up 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 2 (BKP) Dw 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 3 (FP) 20b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 3 (FP) Up 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("HS USI 3 (FP) Dw 14b")
            DirectCast(TabUSI_Highspeed_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).piMuxSelectedIndex = 0
        Next idx
        'preparation of all "DAC" multiplexers
        'cHighSpeedReturnChannelPreMuxOut holds the name of the "DAC" multiplexers
        cHighSpeedReturnChannelPreMuxOut = MuxControlDAC1.Name.Substring(0, MuxControlDAC1.Name.Length - 1)
        For idx = 1 To 4
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Clear()
            ' The DAC list has sixteen entries, 0..15. It starts with two set values and the
            ' controller 1 difference. The five ADC values, the function generator and the three
            ' high-speed inputs follow, then the three C1 parts. The same text sits at a different
            ' index than in the controller source muxes below: "Highspeed Input A" is 10 here but
            ' 5 there.
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Disable")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("FSP_030_SetValue_A")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("FSP_031_SetValue_B")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Controller_1_Difference")

            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Main ADC Averaged Value")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value A")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value B")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value C")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Generic ADC Value D")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Function Generator")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Highspeed Input A")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Highspeed Input B")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("Highspeed Input C")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("C1 P Part")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("C1 I Part")
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pcboMuxItems.Add("C1 PI Part")

            ' Unlike every other mux here, the DAC muxes show the inverted-output checkbox.
            ' pbchk_ExpandControl is not set for them, so it keeps whatever value the control
            ' already has.
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pbInvertedOutputCheckBoxVisible = True
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).pbExpandControlButtonVisible = False
            'Index piMuxSelectedIndex represents "Disable "
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).piMuxSelectedIndex = 0
            ' The back-colour reset is the last step for each DAC mux, after the list is built and
            ' index 0 is selected.
            DirectCast(TabController_Configuration.Controls(cHighSpeedReturnChannelPreMuxOut & idx.ToString("0")), ACU_Controls.MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
        Next
        'Action "ActValue_Controller1" : Assign "C1 Actvalue source"
        'Preparation of "C1 ActValue source" multiplexer
        'Setting of field backcolor is activated
        MuxControl_ActValueC1.pcboMuxItems.Clear()
        ' The controller 1 actual-value source list has fourteen entries, 0..13. The order is
        ' Disable, four set values A..D, high-speed inputs A..C, the five ADC values, then the
        ' function generator.
        MuxControl_ActValueC1.pcboMuxItems.Add("Disable")
        MuxControl_ActValueC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_ActValueC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_ActValueC1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_ActValueC1.pcboMuxItems.Add("FSP_033_SetValue_D")

        MuxControl_ActValueC1.pcboMuxItems.Add("Highspeed Input A")
        MuxControl_ActValueC1.pcboMuxItems.Add("Highspeed Input B")
        MuxControl_ActValueC1.pcboMuxItems.Add("Highspeed Input C")
        MuxControl_ActValueC1.pcboMuxItems.Add("Main ADC Averaged Value")
        MuxControl_ActValueC1.pcboMuxItems.Add("Generic ADC Value A")
        MuxControl_ActValueC1.pcboMuxItems.Add("Generic ADC Value B")
        MuxControl_ActValueC1.pcboMuxItems.Add("Generic ADC Value C")
        MuxControl_ActValueC1.pcboMuxItems.Add("Generic ADC Value D")
        MuxControl_ActValueC1.pcboMuxItems.Add("Function Generator")
        ' These controller source muxes show the expand button, unlike the output muxes, but start
        ' collapsed because pbchk_ExpandControl is False.
        MuxControl_ActValueC1.pbExpandControlButtonVisible = True
        MuxControl_ActValueC1.pbchk_ExpandControl = False
        MuxControl_ActValueC1.pbInvertedOutputCheckBoxVisible = False
        'Index piMuxSelectedIndex represents "Disable "
        MuxControl_ActValueC1.psControlName = "ActValue Contr.1"
        ' The display name is assigned before the selection, so it is already in place when index
        ' 0 is selected and the colours are reset.
        MuxControl_ActValueC1.piMuxSelectedIndex = 0
        ' As with the DAC muxes, the colour reset follows the index assignment.
        MuxControl_ActValueC1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        'Action "SetValue_Controller1" : Assign "C1 SetValue source"
        'Preparation of "C1 SetValue source" multiplexer
        'Setting of field backcolor is activated
        MuxControl_SetValueC1.pcboMuxItems.Clear()
        ' This list is entry for entry the same as the actual-value list, so an index names the
        ' same source in both controller 1 muxes.
        MuxControl_SetValueC1.pcboMuxItems.Add("Disable")
        MuxControl_SetValueC1.pcboMuxItems.Add("FSP_030_SetValue_A")
        MuxControl_SetValueC1.pcboMuxItems.Add("FSP_031_SetValue_B")
        MuxControl_SetValueC1.pcboMuxItems.Add("FSP_032_SetValue_C")
        MuxControl_SetValueC1.pcboMuxItems.Add("FSP_033_SetValue_D")
        MuxControl_SetValueC1.pcboMuxItems.Add("Highspeed Input A")
        MuxControl_SetValueC1.pcboMuxItems.Add("Highspeed Input B")
        MuxControl_SetValueC1.pcboMuxItems.Add("Highspeed Input C")
        MuxControl_SetValueC1.pcboMuxItems.Add("Main ADC Averaged Value")
        MuxControl_SetValueC1.pcboMuxItems.Add("Generic ADC Value A")
        MuxControl_SetValueC1.pcboMuxItems.Add("Generic ADC Value B")
        MuxControl_SetValueC1.pcboMuxItems.Add("Generic ADC Value C")
        MuxControl_SetValueC1.pcboMuxItems.Add("Generic ADC Value D")
        MuxControl_SetValueC1.pcboMuxItems.Add("Function Generator")
        MuxControl_SetValueC1.pbExpandControlButtonVisible = True
        MuxControl_SetValueC1.pbchk_ExpandControl = False
        MuxControl_SetValueC1.pbInvertedOutputCheckBoxVisible = False
        'Index piMuxSelectedIndex represents "Disable "
        MuxControl_SetValueC1.psControlName = "SetValue Contr.1"
        ' Index 0 is "Disable", the first entry added above.
        MuxControl_SetValueC1.piMuxSelectedIndex = 0
        MuxControl_SetValueC1.ChangeAllFieldBackColorsToUnchangedFieldContent()
        'Initialize the PiControllerControl_7_1_C1
        PiControllerControl_7_1_C1.pbchk_ExpandControl = False
        PiControllerControl_7_1_C1.pbExpandControlPossible = True
        PiControllerControl_7_1_C1.psControlName = "PI Controller 1"
        PiControllerControl_7_1_C1.pbStaticValueOutComparatorEnable = False
        PiControllerControl_7_1_C1.pbchk_ExpertMode_Visible = False


    End Sub

    ''' <summary>
    ''' Runs on every text change, including each keystroke. The prefix is the module name, a space,
    ''' then the USI number and the module number in hexadecimal. Because the format is "X0", no
    ''' padding is applied. For a name "ADIOM", USI 10 and module 3, the result is "ADIOM A3". A
    ''' number of 16 or more adds a second hex digit, so the prefix length is not fixed.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_ModuleName.TextChanged
        'Definition of the PreFix in InterlockList user control
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Runs whenever Checked changes, whether the user or code changes it. Checked shows light
    ''' green with the "Add" text; unchecked shows light yellow with the "Do not add" text. The main
    ''' form then receives the USI number, the module number and the new state to recolour its own
    ''' menu item for this module. That call comes after the branch, so it runs in both cases.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        'This checkbox indicates if the current module configuration has to be added into the USI parameter text
        'file on the hard disk drive
        'The status (checked / unchecked) influences the background color and the text of the checkbox control
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADIOM configuration to parameters"

        Else
            ' Unchecked is also the branch taken for any state other than Checked = True.
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADIOM configuration to parameters"
        End If
        'In the Main form, the back color of the related menu item is changed to indicate the "AddConfigurationToParametersstatus"
        'change of this user control to the user 
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' One handler serves both the calibration and the data-measurement start/end events of the
    ''' calibration control. e.bBooleanArg = True means a process is starting. The fixed bit string
    ''' is then queued as a "WR" write of FSP074 for this module's USI and module number. False
    ''' means a process has ended, and WriteFSP074_FSP075_USIHighSpeedChannelConfiguration writes
    ''' the form's normal configuration back. Every end event thus replaces the fixed value, so a
    ''' start without a later end leaves the fixed selection in the module.
    ''' </summary>
    Private Sub evt_UserControl_ADCCalibration_evt_uc_StartOrEndOf_xxx_Detected(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles _
        UserControl_ADCCalibration.evt_uc_StartOrEndOfCalibrationDetected, _
        UserControl_ADCCalibration.evt_uc_StartOrEndOfDataMeasurementDetected
        'The Handle option of this event procedure indicates which USER control, which custom events are handled in this event procedure.
        'The name of the handled event of the USER control ("UserControl_ADCCalibration.evt_uc_xxx" must be present in all available VI combination

        If e.bBooleanArg = True Then
            'a calibration process for the ADC module is going to start. Activate the ADC calibration setup for the complete ADIOM version 4
            'the constant value is FSP074_HighSpeed_ReturnChannel_SourceSelectionMux = 0000110001b"
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_HighSpeed_ReturnChannel_SourceSelectionMux", "0000110001")
        Else
            'the normal configuration have to be written into the module
            'Restore the configuration to fulfill the requirements when the ADC Calibration usercontrol is "Stopped"
            WriteFSP074_FSP075_USIHighSpeedChannelConfiguration()
        End If
    End Sub

End Class
End Namespace
