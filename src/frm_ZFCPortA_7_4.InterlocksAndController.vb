' Configures one module's settings form. It validates and formats typed values, builds the
' module's interlock table in InterlocklistControl, and sets up the multiplexer, PI controller,
' adder and PWM controls. It also queues register writes to the module through
' mod_Events_WriteIntoUSBSendBuffer. InterlocklistControl acts as a staging record: code sets its
' properties and calls AddNewInterlockToAllLists to store one bit, or sets piInterlockBitIndex and
' calls ReadInterlockDataFromInterlockList to load one bit back into the same properties. The
' reads in InterlocklistUpdate and the mask writers rely on InterlockListControl_Init having added
' the bits first. Every register write is addressed by the USI number and module number held in
' strctModulePosition.
Option Strict On
Option Explicit On

Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_4
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Form globals

    'Constants

#Region "Form Functions"
    ''' <summary>
    ''' Shared Leave handler for the four analog-input correction-factor boxes. It derives a
    ''' readable field name from the box name, then replaces the box text with the checked and
    ''' formatted result returned by mod_Strings_CheckAndFormatValue.
    ''' </summary>
    Private Sub tbo_xxx_Value_ADC_16b_cor_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_AnalogInputValueD_CorFac.Leave, tbo_AnalogInputValueC_CorFac.Leave, tbo_AnalogInputValueB_CorFac.Leave, tbo_AnalogInputValueA_CorFac.Leave
        ' Nothing is checked until the form flags itself fully loaded, so Leave events raised
        ' while the form is still being set up neither show validation messages nor rewrite the
        ' text.
        If bFormCompletelyLoaded Then
            Dim lCurrentTextBox As TextBox
            Dim psActualValue As String
            ' The handler serves several boxes, so the box that lost focus is taken from sender
            ' rather than named directly.
            lCurrentTextBox = CType(sender, TextBox)
            ' Drops the first four characters of the control name. For example,
            ' tbo_AnalogInputValueA_CorFac has 28 characters, so the rightmost 24,
            ' AnalogInputValueA_CorFac, become the name used in the message. A box renamed with a
            ' prefix of another length would produce a clipped or wrong label.
            psActualValue = mod_Functions.mod_Functions_StringRight(lCurrentTextBox.Name, lCurrentTextBox.Name.Length - 4)
            ' Arguments follow the same order as in tbo_SetValueX_Leave, where 11 and -11 bound
            ' the set value, so here 100 and 1 bound the correction factor. The returned string
            ' overwrites whatever the user typed.
            lCurrentTextBox.Text = mod_Strings.mod_Strings_CheckAndFormatValue(lCurrentTextBox.Text, 100, 1, "The " & psActualValue & " value must not", "", "", psActualValue, False)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the checkbox colour and caption in step with its state: light green with an "Add"
    ''' caption when checked, light yellow with a "Do not add" caption when cleared.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged

        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ZFC configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ZFC configuration to parameters"
        End If

        ' The main form is told which tool strip item to recolour by this module's USI number and
        ' module number. This runs on every change, including changes made in code, so the main
        ' form's item follows the checkbox whenever it toggles.
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    ''' <summary>
    ''' Only the checkbox look changes here: light green with the IPM caption when checked, gray
    ''' with the generic caption when cleared. This handler touches no other state.
    ''' </summary>
    Private Sub chk_MainPC_IPM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_MainPC_IPM.CheckedChanged
        If chk_MainPC_IPM.Checked Then
            chk_MainPC_IPM.BackColor = ProjectWideConstants.cColorLightGreen
            chk_MainPC_IPM.Text = "IPM Main Power Converter"
        Else
            chk_MainPC_IPM.BackColor = ProjectWideConstants.cColorBackGray
            chk_MainPC_IPM.Text = "Generic Main Power Converter"
        End If
    End Sub

#End Region

#Region "Interlock Functions"

    ''' <summary>
    ''' Builds the interlock table one bit at a time. Each block stages every property on
    ''' InterlocklistControl and then calls AddNewInterlockToAllLists. No bit index is passed to the
    ''' add call, so the blocks are written in ascending order from bit 0 upward. Layout: bits 0..3,
    ''' 8..11 and 22 onward are unused with type 0; bits 4..7 and 20..21 are in use with type 2;
    ''' bits 12..19 are in use with type 7.
    ''' </summary>
    Private Sub InterlockListControl_Init()

        ' Indexes up to 23 are written below, so ciNumberOfModuleInterlocks must be at least 24,
        ' or those assignments throw IndexOutOfRangeException.
        Dim psInterlockArray(ciNumberOfModuleInterlocks - 1) As String ' genügend freie Interlock bitte einfügen

        Dim li As Integer
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        ' These interlock-bit selectors are hidden for this module, so the list offers no PSS,
        ' controller-lock or main-contactor bit choice.
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = False
        '-------------------------------------------------------------------------------------------------------

        InterlocklistControl.pbThisModuleHasDigitalFilters = True

        InterlocklistControl.piMaxNumberOfTripLines = 1
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False
        ' The new interlock model is switched on while its checkbox is hidden.
        ' WriteFSP011_InterlockMasksConfiguration therefore takes its three-mask branch unless
        ' other code clears this flag.
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        '-------------------------------------------------------------------------------------------------------

        'Fill Interlock Names 0..23
        For li = 0 To 3
            ' The name table is indexed by bit. Only the in-use ranges 4..7 and 12..21 read their
            ' names from it; the unused ranges build their own numbered names in their loops.
            psInterlockArray(li) = "Unused Bit"
        Next
        psInterlockArray(CType(4, Integer)) = "Ext ActVal Comp Out"
        psInterlockArray(CType(5, Integer)) = "Freischaltung"
        psInterlockArray(CType(6, Integer)) = "Fehler extern"
        psInterlockArray(CType(7, Integer)) = "Optischer Eingang"

        For li = 8 To 11
            psInterlockArray(li) = "Unused Bit"
        Next

        psInterlockArray(CType(12, Integer)) = "ExtTriplineIn_n"
        psInterlockArray(CType(13, Integer)) = "Fehler H-Bruecke"
        psInterlockArray(CType(14, Integer)) = "Fehler Hallsonde"
        psInterlockArray(CType(15, Integer)) = "Fehler Abschaltung"

        '16..23
        psInterlockArray(CType(16, Integer)) = "U_ZW_ExceedsThrs_n"
        psInterlockArray(CType(17, Integer)) = "InADC_Val_ExceedsThrs_n"
        psInterlockArray(CType(18, Integer)) = "I_Load_ExceedsThrs_n"
        psInterlockArray(CType(19, Integer)) = "ZF_ActVal_ExceedsThrs_n"
        psInterlockArray(CType(20, Integer)) = "FieldActValueExceedsPosThr_n"
        psInterlockArray(CType(21, Integer)) = "FieldActValueExceedsNegThr_n"
        psInterlockArray(CType(22, Integer)) = "Unused Bit"
        psInterlockArray(CType(23, Integer)) = "Unused Bit"

        'Bit 0..3
        For li = 0 To 3 'Bits 0..3
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.piInterlockType = 0
            ' Unused bits get a two-digit numbered name, for example li = 3 gives Unused Bit03,
            ' and the on-screen name is copied from it.
            InterlocklistControl.psInterlockName = "Unused Bit" + li.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockBitIsInUse = False
            '------------------------------------
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pdInterlockFilterRValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockFilterCValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            ' Unused bits can neither be connected to a trip line nor have that connection edited.
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockNotPending = True
            ' Every bit, used or not, starts in the neither-pending-nor-memorized state.
            InterlocklistControl.pbInterlockNotMemorized = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbCapturePendingInterlock = False
            ' Capture is off for unused bits. WriteFSP011_InterlockMasksConfiguration inverts
            ' these flags, so bits 0..3 end up set in both not-capture masks.
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            ' Bits 0..3 still report digital-filter support, unlike the unused bits 8..11 and 22
            ' onward, which report none.
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.AddNewInterlockToAllLists()
        Next li


        'Bit 4..7
        For li = 4 To 7 'Bits 4..7
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.piInterlockType = 2
            ' Bits 4..7 are in use and take their names from the table, so bit 5, for example,
            ' shows Freischaltung.
            InterlocklistControl.psInterlockName = psInterlockArray(li)
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockBitIsInUse = True
            '------------------------------------
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pdInterlockFilterRValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockFilterCValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbCapturePendingInterlock = True
            ' Both capture flags are on, so bits 4..7 stay clear in both not-capture masks sent to
            ' FSP011.
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.AddNewInterlockToAllLists()
        Next 'li

        ' Bits 8..11 are unused like 0..3, but they also report no digital-filter support, so
        ' their filter cannot be enabled.
        For li = 8 To 11 ' Bits 8..11
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit" + li.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockBitIsInUse = False
            '------------------------------------
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pdInterlockFilterRValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockFilterCValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.AddNewInterlockToAllLists()
        Next 'li

        ' Bits 12..19 share one block with type 7. Bits 16..19 are the comparator bits whose names
        ' InterlocklistUpdate copies onto the four comparator labels.
        For li = 12 To 19 ' Bits 12..19
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = psInterlockArray(li)
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockBitIsInUse = True
            '------------------------------------
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pdInterlockFilterRValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockFilterCValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.AddNewInterlockToAllLists()
        Next 'li


        'Bit 20
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.piInterlockType = 2
        ' Bits 20 and 21 are the field comparator interlocks and get symmetric thresholds: bit 20
        ' is positive at 11, bit 21 is negative at -11.
        InterlocklistControl.psInterlockName = psInterlockArray(CType(20, Integer))
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbInterlockBitIsInUse = True
        '------------------------------------
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        '------------------------------------
        InterlocklistControl.pdInterlockFilterRValue = 0 'Currently this value is erased when the interlock is converted into a tripline
        InterlocklistControl.pdInterlockFilterCValue = 0 'Currently this value is erased when the interlock is converted into a tripline
        ' Only the two comparator blocks stage the comparator sign, and each pairs it with the
        ' threshold on the next line.
        InterlocklistControl.pbInterlockComparatorValuePositive = True
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 11
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        '--------------------------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        '--------------------------------------------------------------------------------------------------------------------------
        InterlocklistControl.AddNewInterlockToAllLists()

        'Bit 21
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = psInterlockArray(CType(21, Integer))
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbInterlockBitIsInUse = True
        '------------------------------------
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        '------------------------------------
        InterlocklistControl.pdInterlockFilterRValue = 0 'Currently this value is erased when the interlock is converted into a tripline
        InterlocklistControl.pdInterlockFilterCValue = 0 'Currently this value is erased when the interlock is converted into a tripline
        InterlocklistControl.pbInterlockComparatorValuePositive = False
        ' -11 mirrors bit 20's threshold of 11 and matches the ±11 span used for the adder limits
        ' and set values in this form.
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = -11
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = True
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True
        '-------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True
        '--------------------------------------------------------------------------------------------------------------------------
        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        InterlocklistControl.pbInterlockConditionallyEnabled = False
        InterlocklistControl.pbInterlockSupportsDigitalFilter = True
        '--------------------------------------------------------------------------------------------------------------------------
        InterlocklistControl.AddNewInterlockToAllLists()

        ' Runs from 22 up to the last interlock index. If ciNumberOfModuleInterlocks is 24 this
        ' covers exactly bits 22 and 23; any larger count adds the extra bits as unused too.
        For li = 22 To ciNumberOfModuleInterlocks - 1 ' Bits 22..23
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.piInterlockType = 0
            InterlocklistControl.psInterlockName = "Unused Bit" + li.ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockBitIsInUse = False
            '------------------------------------
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            '------------------------------------
            InterlocklistControl.pdInterlockFilterRValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockFilterCValue = 0 'Currently this value is erased when the interlock is converted into a tripline
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False
            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False
            InterlocklistControl.pbInterlockSupportsDigitalFilter = False
            '-------------------------------------------------------------------------------------------------------
            InterlocklistControl.AddNewInterlockToAllLists()
        Next 'li

    End Sub

    ''' <summary>
    ''' Runs on the control's UpdateInterlockList event and refreshes the four comparator labels
    ''' from bits 16..19. Each read first selects the bit through piInterlockBitIndex, then
    ''' ReadInterlockDataFromInterlockList loads that bit into the staging properties. The index
    ''' must therefore be set before every read, or the previous bit's data would be read again.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList

        'Change Comparator Names
        'Read Names and update labels

        InterlocklistControl.piInterlockBitIndex = 16
        ' After this read, psInterlockTFTDisplayedName holds bit 16's on-screen name as currently
        ' stored in the list, not necessarily the initial table name.
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorName1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 17
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorName2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 18
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorName3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 19
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        lbl_ComparatorName4.Text = InterlocklistControl.psInterlockTFTDisplayedName

    End Sub

    ''' <summary>
    ''' Queues the FSP011 interlock masks first and the FSP092 digital-filter settings second. Both
    ''' only enter the USB send buffer here; nothing in this handler waits for a reply.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click

        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP092_DigitalFilterSettings()

    End Sub
    ''' <summary>
    ''' Builds the FSP092 payload: a disable mask six hex digits wide, with a bit set for each
    ''' interlock whose digital filter is disabled, followed by a four-digit delay value taken from
    ''' the delay combo box.
    ''' </summary>
    Private Sub WriteFSP092_DigitalFilterSettings()
        Dim lDigitalFilter_Disable_mask As Long
        Dim lDigitalFilter_Delay_mask As Long
        Dim liBitIndex As Integer

        ' Both values start at zero so the loop can build the mask by addition.
        lDigitalFilter_Disable_mask = 0
        lDigitalFilter_Delay_mask = 0
        ' Each bit is read back from the list in turn and contributes once to the sum, so addition
        ' assembles the mask one bit at a time.
        For liBitIndex = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = liBitIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' The flag is inverted: an enabled filter contributes nothing, and a disabled filter
            ' contributes that bit's value.
            lDigitalFilter_Disable_mask = lDigitalFilter_Disable_mask + mod_Functions.mod_Functions_GenerateBitValue(liBitIndex, Not InterlocklistControl.pbInterlockDigitalFilterIsEnabled)
        Next liBitIndex

        ' Delay selection index 0 means no delay. Any index n above 0 gives 10^(n-1), so index 1
        ' gives 1, index 2 gives 10 and index 3 gives 100.
        Select Case cbo_DigFilterDelay.SelectedIndex
            Case 0
                lDigitalFilter_Delay_mask = 0
            Case Else
                ' The power is computed as a Double and converted to Long. CType rounds, so exact
                ' powers of ten come through unchanged.
                lDigitalFilter_Delay_mask = CType(10 ^ (cbo_DigFilterDelay.SelectedIndex - 1), Long)
        End Select

        ' The two hex strings are joined into one value for the FSP092 register, disable mask
        ' first and delay second.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_InputFilterDelay", mod_Convert.mod_Convert_LongToHexString(lDigitalFilter_Disable_mask, 6) &
                                                     mod_Convert.mod_Convert_LongToHexString(lDigitalFilter_Delay_mask, 4))
    End Sub
    ''' <summary>
    ''' Builds the FSP011 interlock-mask payload from three per-bit flags and queues it. It is
    ''' declared Friend so other code in the assembly can send the masks without going through the
    ''' button.
    ''' </summary>
    Friend Sub WriteFSP011_InterlockMasksConfiguration()

        Dim lCaptureInNotPendingInterlocks As Long
        Dim lCaptureInNotMemorizedInterlocks As Long
        Dim lConditionalEnabledInterlocks As Long
        Dim liBitIndex As Integer
        ' All three masks start at zero and are filled by adding one contribution per bit.
        lCaptureInNotPendingInterlocks = 0
        lCaptureInNotMemorizedInterlocks = 0
        lConditionalEnabledInterlocks = 0
        ' Each bit is loaded from the list by index before its three flags are folded into the
        ' masks.
        For liBitIndex = 0 To ciNumberOfModuleInterlocks - 1
            InterlocklistControl.piInterlockBitIndex = liBitIndex
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            ' Both capture masks are inverted, so a bit is set when capture is off, while the
            ' conditional-enable mask keeps its flag as is. For example, unused bit 0 has both
            ' capture flags False and sets bit 0 in both not-capture masks, while in-use bit 4
            ' sets neither.
            lCaptureInNotPendingInterlocks = lCaptureInNotPendingInterlocks + mod_Functions.mod_Functions_GenerateBitValue(liBitIndex, Not InterlocklistControl.pbCapturePendingInterlock)
            lCaptureInNotMemorizedInterlocks = lCaptureInNotMemorizedInterlocks + mod_Functions.mod_Functions_GenerateBitValue(liBitIndex, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            lConditionalEnabledInterlocks = lConditionalEnabledInterlocks + mod_Functions.mod_Functions_GenerateBitValue(liBitIndex, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next liBitIndex

        ' With the new model the payload is three six-digit masks in this order:
        ' conditional-enable, not-memorized, not-pending, 18 hex digits in all. The old model
        ' drops the conditional-enable mask and sends only the last two, 12 digits.
        If InterlocklistControl.pbchk_NewInterlockModel_Checked Then
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert.mod_Convert_LongToHexString(lConditionalEnabledInterlocks, 6) &
                                                                                                                                                             mod_Convert.mod_Convert_LongToHexString(lCaptureInNotMemorizedInterlocks, 6) &
                                                                                                                                                             mod_Convert.mod_Convert_LongToHexString(lCaptureInNotPendingInterlocks, 6))
        Else
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert.mod_Convert_LongToHexString(lCaptureInNotMemorizedInterlocks, 6) &
                                                                                                                                                             mod_Convert.mod_Convert_LongToHexString(lCaptureInNotPendingInterlocks, 6))
        End If
    End Sub
#End Region

#Region "Control configurations"

    Private Sub ControllerConfiguration_Init()
        ''"Initialize" Mux and Controllers

        'Set Value MUX

        mxc_SetValue.pcboMuxItems.Clear()
        ' The item list is cleared first, so a repeated call does not duplicate entries. Each
        ' entry's selection index follows the order of these Add calls, with Disabled at index 0.
        mxc_SetValue.pcboMuxItems.Add("Disabled")
        mxc_SetValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_SetValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        mxc_SetValue.pcboMuxItems.Add("High Speed Input A")
        mxc_SetValue.pcboMuxItems.Add("High Speed Input B")

        ' Each multiplexer can be expanded but starts collapsed, and offers an inverted-output
        ' checkbox.
        mxc_SetValue.pbExpandControlButtonVisible = True
        mxc_SetValue.pbchk_ExpandControl = False

        mxc_SetValue.pbInvertedOutputCheckBoxVisible = True

        mxc_SetValue.psControlName = "SetValue Contr.1"
        mxc_SetValue.psToolTip = "This multiplexer selects one input as SetValue C1"
        ' The control's own psToolTip and the form's ToolTip_ZFC entry are set separately. For the
        ' adder inputs below they carry different text.
        ToolTip_ZFC.SetToolTip(mxc_SetValue, "This multiplexer selects one input as SetValue C1")

        'Actual Value MUX

        mxc_lActualValue.pcboMuxItems.Clear()
        ' The actual-value multiplexer offers ten sources. FSP_030_SetValue_A and
        ' FSP_031_SetValue_B sit at indices 5 and 6 here, not 1 and 2 as in the set-value list.
        mxc_lActualValue.pcboMuxItems.Add("Disabled")
        mxc_lActualValue.pcboMuxItems.Add("ZeroField ActValue (16b)")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value Average")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value (18b)")
        mxc_lActualValue.pcboMuxItems.Add("Field Act Value Calibrated")
        mxc_lActualValue.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_lActualValue.pcboMuxItems.Add("FSP_031_SetValue_B")
        mxc_lActualValue.pcboMuxItems.Add("High Speed Input A")
        mxc_lActualValue.pcboMuxItems.Add("High Speed Input B")
        mxc_lActualValue.pcboMuxItems.Add("I Load")

        mxc_lActualValue.pbExpandControlButtonVisible = True
        mxc_lActualValue.pbchk_ExpandControl = False

        mxc_lActualValue.pbInvertedOutputCheckBoxVisible = True

        mxc_lActualValue.psControlName = "ActValue Contr.1"
        mxc_lActualValue.psToolTip = "This multiplexer selects one input as ActValue C1"
        ToolTip_ZFC.SetToolTip(mxc_lActualValue, "This multiplexer selects one input as ActValue C1")

        ' Controller 1

        PiControllerControl.pbchk_ExpandControl = False

        ' The PI controller can be expanded but starts collapsed. It hides expert mode and keeps
        ' the static-value output comparator off.
        PiControllerControl.pbExpandControlPossible = True

        PiControllerControl.psControlName = "PI Controller 1"
        PiControllerControl.pbStaticValueOutComparatorEnable = False
        PiControllerControl.pbchk_ExpertMode_Visible = False

        'Adder In 1

        mxc_Adder1.pcboMuxItems.Clear()
        ' In both adder lists FSP_030_SetValue_A and FSP_031_SetValue_B sit at indices 4 and 5.
        mxc_Adder1.pcboMuxItems.Add("Disabled")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_PI_Part")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_P_Part")
        mxc_Adder1.pcboMuxItems.Add("Ctrl_1_I_Part")
        mxc_Adder1.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_Adder1.pcboMuxItems.Add("FSP_031_SetValue_B")

        mxc_Adder1.pbExpandControlButtonVisible = True
        mxc_Adder1.pbchk_ExpandControl = False

        mxc_Adder1.pbInvertedOutputCheckBoxVisible = True

        mxc_Adder1.psControlName = "Adder input 1"
        mxc_Adder1.psToolTip = "PI controller output signal used as first adder input"
        ToolTip_ZFC.SetToolTip(mxc_Adder1, "This multiplexer selects the first adder input")

        'Adder In 2

        mxc_Adder2.pcboMuxItems.Clear()
        ' Indices 1..3 are filled with Unused so the set-value entries keep indices 4 and 5, the
        ' same positions they have in mxc_Adder1.
        mxc_Adder2.pcboMuxItems.Add("Disabled")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("Unused")
        mxc_Adder2.pcboMuxItems.Add("FSP_030_SetValue_A")
        mxc_Adder2.pcboMuxItems.Add("FSP_031_SetValue_B")

        mxc_Adder2.pbExpandControlButtonVisible = True
        mxc_Adder2.pbchk_ExpandControl = False

        mxc_Adder2.pbInvertedOutputCheckBoxVisible = True

        mxc_Adder2.psControlName = "Adder input 2"
        mxc_Adder2.psToolTip = "The feed forward signal used as second adder input"
        ToolTip_ZFC.SetToolTip(mxc_Adder2, "This multiplexer selects the second adder input")

        'Adder Control

        AdderControl.pbchk_ExpandControl = False

        ' Adder output is bounded to ±11, the same span used for the set values and comparator
        ' thresholds. The Uo range runs from cdComparatorXnMinTreshold up to 10.
        AdderControl.pdMaxVoltValue = 11
        AdderControl.pdMinVoltValue = -11
        AdderControl.pdUoMaxValue = 10
        AdderControl.pdUoMinValue = cdComparatorXnMinTreshold

        AdderControl.psControlName = "Adder limits"

        'PWM Control

        pwmc_PWM.pbchk_ExpandControl = False

        ' The frequency is given in kHz, so 2 means 2 kHz.
        pwmc_PWM.pdOutputFrequency = 2 'kHz!!!

        pwmc_PWM.pdUoMaxValue = 10
        ' The PWM stage uses the same Uo range as the adder: cdComparatorXnMinTreshold up to 10.
        pwmc_PWM.pdUoMinValue = cdComparatorXnMinTreshold

        pwmc_PWM.psControlName = "PWM"

        ' Called only after all PWM values above are set, so the fields start out shown as
        ' unchanged.
        pwmc_PWM.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'Global Controller Configuration Functions

        ZfcCmdGenControl.pbchk_ExpandControl = False

        ' 1.ToString("0.00") follows the current culture, so the box shows 1.00 or 1,00 depending
        ' on the decimal separator. Both write buttons later parse this text back with
        ' mod_Convert_StringToDouble.
        tbo_SetValueA.Text = 1.ToString("0.00")
        tbo_SetValueB.Text = 1.ToString("0.00")

    End Sub

#End Region


#Region "Selection of SetValue A and B, used a input values for the controller, alternative method if the HSA and HSB are not to be used for this"

    ''' <summary>
    ''' Validates and formats tbo_SetValueA through its Leave handler, then queues the value as a
    ''' hex string for register FSP030. The handler ignores its event argument, so Nothing is
    ''' passed. If the form is not yet flagged as loaded, validation is skipped and the raw text is
    ''' converted as is.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        'This procedure writes a set value into fsp30

        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' The 11 and -11 passed to the conversion match the ±11 range enforced by
        ' tbo_SetValueX_Leave.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Same sequence as the set value A button, but for tbo_SetValueB and register FSP031.
    ''' </summary>
    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        'This procedure writes a set value into fsp31

        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        ' Uses the same conversion arguments as FSP030, so both set-value registers share one
        ' scale.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_SetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Shared Leave handler for both set-value boxes. The write buttons also call it directly, so a
    ''' value is normalised before it is sent even if the box never lost focus.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        Dim lCurrentTextBox As TextBox

        ' As with the correction-factor boxes, nothing happens until the form is fully loaded.
        If bFormCompletelyLoaded Then

            lCurrentTextBox = CType(sender, TextBox)
            ' The value is checked against 11 and -11, formatted with two decimals and unit V, and
            ' the box name is passed as the field name for messages.
            lCurrentTextBox.Text = mod_Strings.mod_Strings_CheckAndFormatValue(lCurrentTextBox.Text, 11, -11, "The set value must not", "V", "0.00", lCurrentTextBox.Name, False)

        End If

    End Sub

#End Region


    ''' <summary>
    ''' Sends the complete module configuration by delegating to SendModuleParameters with False as
    ''' its argument. All payload building happens in that method.
    ''' </summary>
    Private Sub btn_WriteConfigurationIntoModuleRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteConfigurationIntoModuleRAM.Click
        SendModuleParameters(False)
    End Sub

End Class
End Namespace
