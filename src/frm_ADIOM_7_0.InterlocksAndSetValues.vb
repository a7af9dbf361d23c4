Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOM_7_0
    Inherits System.Windows.Forms.Form

#Region "Interlock interfaces (after frm_ADIOMII_7_0)"

    ''' <summary>
    ''' Every read of this property queues a module read request and rebuilds the list.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim m_lst_Foundinterlocks As New List(Of String)()

            ' Get the state of the interlocks.
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            ' For each interlock:
            For iLoopcount As Integer = 0 To 31
                Call InterlocklistControl.ReadInterlockDataFromInterlockList(iLoopcount)

                ' The flags are negative, so False means the interlock is pending or memorized. An
                ' entry is added if either state is active.
                If InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False Then
                    ' Convert.ToInt32 of a Boolean gives 0 or 1, and Math.Abs keeps it at 0 or 1,
                    ' so "Pending0" means the interlock is pending. For bit 5 on USI 1, module 3,
                    ' type 2, pending only, the entry is
                    ' "Interlock005USI01Module03Type002Pending0Memorized1Name" followed by the
                    ' display name.
                    m_lst_Foundinterlocks.Add( _
                        "Interlock" & iLoopcount.ToString("000") & _
                        "USI" & strctModulePosition.iUSINr.ToString("00") & _
                        "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                        "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                        "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                        "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                        "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next

            Return m_lst_Foundinterlocks

        End Get
    End Property

    ''' <summary>
    ''' True means the given interlock bit is not pending.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' True means the given interlock bit is not memorized.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

#End Region

#Region "ADC multiplexer, ICJX and interlock list (after frm_ADIOMII_7_0)"

    ''' <summary>
    ''' When unchecked, all nibble controls are greyed out; when checked, the LED and mode controls
    ''' are enabled and a nibble's bit control is editable only while its mode box is unchecked.
    ''' </summary>
    Private Sub chk_ICJXRunsIndependently_CheckedChanged() Handles chk_ICJXRunsIndependently.CheckedChanged
        'True means NOT PCA controlled
        If chk_ICJXRunsIndependently.Checked = False Then
            chk_ICJXRunsIndependently.BackColor = Color.LightGreen
            chk_ICJXRunsIndependently.Text = "IC-JX runs independently"
            chk_FlashingLEDs.Enabled = False
            lbl_ICJX_Nibble3.Enabled = False
            lbl_ICJX_Nibble2.Enabled = False
            lbl_ICJX_Nibble1.Enabled = False
            lbl_ICJX_Nibble0.Enabled = False
            lbl_Nibble3.Enabled = False
            lbl_Nibble2.Enabled = False
            lbl_Nibble1.Enabled = False
            lbl_Nibble0.Enabled = False
            lbl_Nibble3Bits.Enabled = False
            lbl_Nibble2Bits.Enabled = False
            lbl_Nibble1Bits.Enabled = False
            lbl_Nibble0Bits.Enabled = False
            lbl_Nibble3LEDs.Enabled = False
            lbl_Nibble2LEDs.Enabled = False
            lbl_Nibble1LEDs.Enabled = False
            lbl_Nibble0LEDs.Enabled = False
            chk_ICJXIOModeNibble3.Enabled = False
            chk_ICJXIOModeNibble2.Enabled = False
            chk_ICJXIOModeNibble1.Enabled = False
            chk_ICJXIOModeNibble0.Enabled = False
            ctr_ICJXIOBitsNibble3.Enabled = False
            ctr_ICJXIOBitsNibble3.pbUserEnable = False
            ctr_ICJXIOBitsNibble2.Enabled = False
            ctr_ICJXIOBitsNibble2.pbUserEnable = False
            ctr_ICJXIOBitsNibble1.Enabled = False
            ctr_ICJXIOBitsNibble1.pbUserEnable = False
            ctr_ICJXIOBitsNibble0.Enabled = False
            ctr_ICJXIOBitsNibble0.pbUserEnable = False
        Else
            chk_ICJXRunsIndependently.BackColor = Color.LightCoral
            chk_ICJXRunsIndependently.Text = "IC-JX is PCA controlled"
            chk_FlashingLEDs.Enabled = True
            lbl_ICJX_Nibble3.Enabled = True
            lbl_ICJX_Nibble2.Enabled = True
            lbl_ICJX_Nibble1.Enabled = True
            lbl_ICJX_Nibble0.Enabled = True
            lbl_Nibble3.Enabled = True
            lbl_Nibble2.Enabled = True
            lbl_Nibble1.Enabled = True
            lbl_Nibble0.Enabled = True
            lbl_Nibble3Bits.Enabled = True
            lbl_Nibble2Bits.Enabled = True
            lbl_Nibble1Bits.Enabled = True
            lbl_Nibble0Bits.Enabled = True
            lbl_Nibble3LEDs.Enabled = True
            lbl_Nibble2LEDs.Enabled = True
            lbl_Nibble1LEDs.Enabled = True
            lbl_Nibble0LEDs.Enabled = True
            chk_ICJXIOModeNibble3.Enabled = True
            chk_ICJXIOModeNibble2.Enabled = True
            chk_ICJXIOModeNibble1.Enabled = True
            chk_ICJXIOModeNibble0.Enabled = True
            ' The bit control is editable exactly when the mode box is unchecked, which is also
            ' when SetICHausConfiguration sets that nibble's mode bit.
            ctr_ICJXIOBitsNibble3.Enabled = Not chk_ICJXIOModeNibble3.Checked
            ctr_ICJXIOBitsNibble3.pbUserEnable = Not chk_ICJXIOModeNibble3.Checked
            ctr_ICJXIOBitsNibble2.Enabled = Not chk_ICJXIOModeNibble2.Checked
            ctr_ICJXIOBitsNibble2.pbUserEnable = Not chk_ICJXIOModeNibble2.Checked
            ctr_ICJXIOBitsNibble1.Enabled = Not chk_ICJXIOModeNibble1.Checked
            ctr_ICJXIOBitsNibble1.pbUserEnable = Not chk_ICJXIOModeNibble1.Checked
            ctr_ICJXIOBitsNibble0.Enabled = Not chk_ICJXIOModeNibble0.Checked
            ctr_ICJXIOBitsNibble0.pbUserEnable = Not chk_ICJXIOModeNibble0.Checked
        End If
        ' The configuration is always resent, because the mode flag in every header comes from
        ' this checkbox.
        SetICHausConfiguration()
    End Sub

    Private Sub chk_UseMultiplexer_CheckedChanged() Handles chk_UseMultiplexer.CheckedChanged
        Dim ilIndex As Integer

        If chk_UseMultiplexer.Checked Then
            lbl_NmbOfIgnoredADCResultOutputs.Enabled = True
            tbo_NmbOfIgnoredADCResultOutputs.Enabled = True
            chk_ADCMuxChannel1.Enabled = True
            chk_ADCMuxChannel2.Enabled = True
            chk_ADCMuxChannel3.Enabled = True
            chk_ADCMuxChannel4.Enabled = True
            lbl_MuxedADCValues.Enabled = True

            For ilIndex = 1 To 4
                ' Controls(name) searches only the direct children of each tab page; if a label or
                ' checkbox is renamed or moved into a container, the lookup returns Nothing and
                ' this line throws.
                TabEnvironment_data.Controls("lbl_ADCValueChannel" & ilIndex).Enabled = CType(TabIC_HAUS_Configuration.Controls("chk_ADCMuxChannel" & ilIndex), CheckBox).Checked
                TabEnvironment_data.Controls("lbl_MuxedADCValueChannel" & ilIndex).Enabled = CType(TabIC_HAUS_Configuration.Controls("chk_ADCMuxChannel" & ilIndex), CheckBox).Checked
            Next
        Else
            lbl_NmbOfIgnoredADCResultOutputs.Enabled = False
            tbo_NmbOfIgnoredADCResultOutputs.Enabled = False
            chk_ADCMuxChannel1.Enabled = False
            chk_ADCMuxChannel2.Enabled = False
            chk_ADCMuxChannel3.Enabled = False
            chk_ADCMuxChannel4.Enabled = False
            lbl_MuxedADCValues.Enabled = False
            lbl_ADCValueChannel1.Enabled = False
            lbl_ADCValueChannel2.Enabled = False
            lbl_ADCValueChannel3.Enabled = False
            lbl_ADCValueChannel4.Enabled = False
            lbl_MuxedADCValueChannel1.Enabled = False
            lbl_MuxedADCValueChannel2.Enabled = False
            lbl_MuxedADCValueChannel3.Enabled = False
            lbl_MuxedADCValueChannel4.Enabled = False
            ' Only the muxed labels are reset to "---"; the plain ADC labels keep their last text.
            lbl_MuxedADCValueChannel1.Text = "---"
            lbl_MuxedADCValueChannel2.Text = "---"
            lbl_MuxedADCValueChannel3.Text = "---"
            lbl_MuxedADCValueChannel4.Text = "---"
        End If
    End Sub

    Private Sub chk_ADCMuxChannelx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ADCMuxChannel1.CheckedChanged, chk_ADCMuxChannel2.CheckedChanged, chk_ADCMuxChannel3.CheckedChanged, chk_ADCMuxChannel4.CheckedChanged
        Dim chk_Sender As CheckBox = sender
        ' The channel comes from the last character of the checkbox name, so this works only for
        ' single-digit suffixes 1 to 4.
        TabEnvironment_data.Controls("lbl_ADCValueChannel" & mod_Functions_StringRight(chk_Sender.Name, 1)).Enabled = chk_Sender.Checked
        TabEnvironment_data.Controls("lbl_MuxedADCValueChannel" & mod_Functions_StringRight(chk_Sender.Name, 1)).Enabled = chk_Sender.Checked
    End Sub

    Private Sub tbo_NmbOfIgnoredADCResultOutputs_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_NmbOfIgnoredADCResultOutputs.Leave
        Dim Sender_Name As String

        ' Drops the four-character prefix "tbo_", leaving "NmbOfIgnoredADCResultOutputs" for the
        ' message.
        Sender_Name = mod_Functions_StringRight(tbo_NmbOfIgnoredADCResultOutputs.Name, tbo_NmbOfIgnoredADCResultOutputs.Name.Length - 4)

        ' The value is checked only once the form is loaded, so leaving the box during load keeps
        ' the text unchanged.
        If bFormCompletelyLoaded Then
            tbo_NmbOfIgnoredADCResultOutputs.Text = mod_Strings_CheckAndFormatValue(tbo_NmbOfIgnoredADCResultOutputs.Text, 255, 1, "The """ & Sender_Name & """ values after mux switching must not", "", "000", Sender_Name, False)
        End If
    End Sub

    ''' <summary>
    ''' Builds the 32 interlock entries in bit order: 0 to 11 digital, 12 main contactor closed
    ''' failure, 13 unused, 14 to 23 ADC comparators, 24 to 26 USI highspeed, 27 to 31 unused. The
    ''' names of the unused bits assume this order, and WriteFSP011 walks indexes 0 to 31.
    ''' </summary>
    Private Sub InitInterlockListControl()
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.piMaxNumberOfTripLines = 1
        ' The model checkbox is hidden and set True, so the user cannot switch WriteFSP011 to the
        ' two-word branch from this control.
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False

        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        Dim i As Integer = 0
        ' Every property is set before each AddNewInterlockToAllLists call, so no entry depends on
        ' values left by the previous one; keep that when adding entries.
        For i = 0 To 11
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "Digital Interlock " & (i + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        'Main contactor closed failure
        InterlocklistControl.piInterlockType = 2
        InterlocklistControl.psInterlockName = "Main Contactor Closed Failure"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = True
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


        InterlocklistControl.pbInterlockConnectedToTripline1 = True
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True

        InterlocklistControl.pbCapturePendingInterlock = True
        InterlocklistControl.pbCaptureMemorizedInterlock = True

        InterlocklistControl.pbInterlockSupportsConditonalEnable = True
        ' Only this entry is conditionally enabled, so bit 12 is the only bit set in the
        ' conditional-enable mask by default.
        InterlocklistControl.pbInterlockConditionallyEnabled = True

        InterlocklistControl.AddNewInterlockToAllLists()

        'Unused bit 13
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Unused Bit 13"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        InterlocklistControl.pbInterlockBitIsInUse = False
        InterlocklistControl.pbHWDisableJumperAvailable = False
        InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
        InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
        InterlocklistControl.pdInterlockFilterRValue = 0
        InterlocklistControl.pdInterlockFilterCValue = 0
        InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
        InterlocklistControl.plInterlockComparatorFilterModuleID = 0

        InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
        InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
        InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


        InterlocklistControl.pbInterlockConnectedToTripline1 = False
        InterlocklistControl.pbInterlockConnectedToTripline2 = False
        InterlocklistControl.pbInterlockConnectedToTripline3 = False
        InterlocklistControl.pbInterlockConnectedToTripline4 = False
        InterlocklistControl.pbInterlockNotPending = True
        InterlocklistControl.pbInterlockNotMemorized = True

        InterlocklistControl.pbCapturePendingInterlock = False
        InterlocklistControl.pbCaptureMemorizedInterlock = False

        InterlocklistControl.pbInterlockSupportsConditonalEnable = False
        InterlocklistControl.pbInterlockConditionallyEnabled = False

        InterlocklistControl.AddNewInterlockToAllLists()


        'ADC comparator interlocks
        Dim ilADCCounter As Integer = 1
        ' Even bits are negative and odd bits positive comparators. Bits 14 and 15 are the main
        ' ADC (type 1); bits 16 to 23 are generic ADCs 01 to 04 (type 6), one negative/positive
        ' pair each.
        For i = 14 To 23
            If i <= 15 Then
                InterlocklistControl.piInterlockType = 1
            Else
                InterlocklistControl.piInterlockType = 6
            End If

            If i Mod 2 = 0 Then
                InterlocklistControl.pbInterlockComparatorValuePositive = False
                If i = 14 Then
                    InterlocklistControl.psInterlockName = "Main ADC neg. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = -11
                Else
                    InterlocklistControl.psInterlockName = "Generic ADC " & ilADCCounter.ToString("00") & " neg. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = cdMinDACOffsetValue
                End If
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            Else
                InterlocklistControl.pbInterlockComparatorValuePositive = True
                If i = 15 Then
                    InterlocklistControl.psInterlockName = "Main ADC pos. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10.4
                Else
                    InterlocklistControl.psInterlockName = "Generic ADC " & ilADCCounter.ToString("00") & " pos. comparator"
                    InterlocklistControl.pdInterlockComparatorThresholdSetValue = 10
                    ' The counter advances only after a positive generic entry, so each pair
                    ' shares a number: 16/17 are ADC 01, 22/23 are ADC 04. The negative entry must
                    ' stay before the positive one.
                    ilADCCounter += 1
                End If
                InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            End If

            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            ' Unlike the other entries, the comparators start with the not-pending and
            ' not-memorized flags False.
            InterlocklistControl.pbInterlockNotPending = False
            InterlocklistControl.pbInterlockNotMemorized = False

            InterlocklistControl.pbCapturePendingInterlock = True
            InterlocklistControl.pbCaptureMemorizedInterlock = True

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()

        Next

        'USI highspeed interlocks
        Dim ilUSI As Integer
        For ilUSI = 24 To 26
            InterlocklistControl.piInterlockType = 7
            InterlocklistControl.psInterlockName = "USI Highspeed " & (ilUSI - 24 + 1).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = True
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = True
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False 'it is not possible to connect this input to TL2
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False 'it is not possible to connect this input to TL3
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False 'it is not possible to connect this input to TL4


            InterlocklistControl.pbInterlockConnectedToTripline1 = True
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            ' Only USI Highspeed 01 (bit 24) is captured; bits 25 and 26 end up set in the pending
            ' and memorized masks.
            If ilUSI > 24 Then
                InterlocklistControl.pbCapturePendingInterlock = False
                InterlocklistControl.pbCaptureMemorizedInterlock = False
            Else
                InterlocklistControl.pbCapturePendingInterlock = True
                InterlocklistControl.pbCaptureMemorizedInterlock = True
            End If

            InterlocklistControl.pbInterlockSupportsConditonalEnable = True
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

        For i = 27 To 31
            InterlocklistControl.piInterlockType = 0
            ' Names run "Unused Bit 27" to "Unused Bit 31", matching the bit index.
            InterlocklistControl.psInterlockName = "Unused Bit " & (i).ToString("00")
            InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
            InterlocklistControl.pbInterlockBitIsInUse = False
            InterlocklistControl.pbHWDisableJumperAvailable = False
            InterlocklistControl.pbInterlockArmedByHWJumperSetValue = False
            InterlocklistControl.pbInterlockArmedByHWJumperActualValue = False
            InterlocklistControl.pdInterlockFilterRValue = 0
            InterlocklistControl.pdInterlockFilterCValue = 0
            InterlocklistControl.pdInterlockComparatorThresholdSetValue = 0
            InterlocklistControl.plInterlockComparatorFilterModuleID = 0

            InterlocklistControl.pbInterlockToTriplineConnectionIsEditable = False
            InterlocklistControl.pbInterlockIsConnectableToTripline1 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline2 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline3 = False
            InterlocklistControl.pbInterlockIsConnectableToTripline4 = False


            InterlocklistControl.pbInterlockConnectedToTripline1 = False
            InterlocklistControl.pbInterlockConnectedToTripline2 = False
            InterlocklistControl.pbInterlockConnectedToTripline3 = False
            InterlocklistControl.pbInterlockConnectedToTripline4 = False
            InterlocklistControl.pbInterlockNotPending = True
            InterlocklistControl.pbInterlockNotMemorized = True

            InterlocklistControl.pbCapturePendingInterlock = False
            InterlocklistControl.pbCaptureMemorizedInterlock = False

            InterlocklistControl.pbInterlockSupportsConditonalEnable = False
            InterlocklistControl.pbInterlockConditionallyEnabled = False

            InterlocklistControl.AddNewInterlockToAllLists()
        Next

    End Sub

    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP121_Generic_ADCs_ComparatorThresholds()
    End Sub

    Private Sub WriteFSP011_InterlockMasksConfiguration()
        ' Int64 keeps the sums from overflowing: a mask with bits 13 and 25 to 31 set reaches
        ' &HFE002000 = 4,278,198,272, above Int32.MaxValue.
        Dim ilFSP011_Value0 As Int64
        Dim ilFSP011_Value4 As Int64
        Dim ilFSP011_Value8 As Int64
        Dim iLoop As Integer

        ilFSP011_Value0 = 0
        ilFSP011_Value4 = 0
        ilFSP011_Value8 = 0

        For iLoop = 0 To 31
            ' The bit index is set before each read so that the properties used below belong to
            ' bit iLoop.
            InterlocklistControl.piInterlockBitIndex = iLoop
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ' The pending and memorized masks are inverted: a bit is set where the entry is not
            ' captured. With the list as built in InitInterlockListControl, bits 13, 25, 26 and 27
            ' to 31 are uncaptured, so Value0 and Value4 both come to &HFE002000.
            ilFSP011_Value0 = ilFSP011_Value0 + mod_Functions_GenerateBitValue(iLoop, Not InterlocklistControl.pbCapturePendingInterlock)
            ilFSP011_Value4 = ilFSP011_Value4 + mod_Functions_GenerateBitValue(iLoop, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ' The conditional-enable mask is not inverted; with the initial list only bit 12, the
            ' main contactor entry, is set, giving 4096 (&H00001000).
            ilFSP011_Value8 = ilFSP011_Value8 + mod_Functions_GenerateBitValue(iLoop, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next iLoop

        'Write FSP011_ModuleInterlocksMask_n
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            ' Three 32-bit words of 8 hex digits each, highest first: Value8, Value4, Value0. With
            ' the initial list this is "00001000FE002000FE002000".
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ilFSP011_Value8, 8) & mod_Convert_LongToHexString(ilFSP011_Value4, 8) & mod_Convert_LongToHexString(ilFSP011_Value0, 8))
        Else
            ' Only Value4 and Value0 are sent here, so the conditional-enable mask is dropped.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ilFSP011_Value4, 8) & mod_Convert_LongToHexString(ilFSP011_Value0, 8))
        End If

    End Sub

    Friend Sub WriteFSP064_InterlockSelectMUX()
        ' Three bit numbers of two hex digits each, in the order main contactor, PSS, external
        ' controller lock; for example, a main contactor at bit 12 sends "0C". The PSS and
        ' external lock selectors are hidden on this form but are still sent.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

#End Region

#Region "Set values (after frm_ADIOMII_7_0)"

        Friend Sub WriteFSP121_Generic_ADCs_ComparatorThresholds()

            ' VB sizes arrays by upper bound, so this holds eight values, indices 0 to 7.
            Dim pdArray(7) As Double
            Dim iloop As Integer

            For iloop = 0 To 7
                InterlocklistControl.piInterlockBitIndex = iloop + 16 'Should be +8, but needs to be +16 because of a bug in the module software on 14.01.2013

                ' Loads the entry selected by piInterlockBitIndex, so the threshold read below
                ' belongs to that index.
                InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                pdArray(iloop) = InterlocklistControl.pdInterlockComparatorThresholdSetValue
            Next iloop

            ' The thresholds are sent in swapped pairs (1,0,3,2,5,4,7,6). Keeping this order puts
            ' each value in its own field of the payload. 18 \ 4 is integer division and gives 4,
            ' not 4.5.
            mod_Events_WriteIntoUSBSendBuffer("WR", _
                                              strctModulePosition.iUSINr, _
                                              strctModulePosition.iModuleNr, _
                                              "FSP121_Generic_ADCs_ComparatorThresholds", _
                                              mod_Convert_DoubleToHexString(pdArray(1), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(0), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(3), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(2), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(5), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(4), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(7), 18 \ 4, 11, -11, 32, 5.122274161577754E-09) & _
                                              mod_Convert_DoubleToHexString(pdArray(6), 18 \ 4, 11, -11, 32, 5.122274161577754E-09))

        End Sub

    ''' <summary>
    ''' This only queues five read requests. Nothing here waits for or applies the replies.
    ''' </summary>
    Private Sub btn_ReadControllerConfigurationFromModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadControllerConfigurationFromModule.Click
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP095_ComparatorControl", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_Comparator_HystersisValue", "")

    End Sub

    ''' <summary>
    ''' The Leave check runs first so the text is clamped to -11..11 and reformatted before it is
    ''' converted. Passing Nothing as EventArgs works because the handler never reads e.
    ''' </summary>
    Private Sub btn_WriteSetValueA_Click() Handles btn_WriteSetValueA.Click
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' 24 \ 4 gives 6. The range -11..11 matches the limits used by tbo_SetValueX_Leave.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueB_Click() Handles btn_WriteSetValueB.Click
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueC_Click() Handles btn_WriteSetValueC.Click
        tbo_SetValueX_Leave(tbo_SetValueC, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueC.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub btn_WriteSetValueD_Click() Handles btn_WriteSetValueD.Click
        tbo_SetValueX_Leave(tbo_SetValueD, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueD.Text), 24 \ 4, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Shared range check for the four set-value boxes: -11 to 11 V, shown with two decimals.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave, tbo_SetValueC.Leave, tbo_SetValueD.Leave
        Dim e1 As System.Windows.Forms.TextBox

        e1 = CType(sender, System.Windows.Forms.TextBox)

        Dim sName As String
        ' Drops the first four characters of the control name. For example, "tbo_SetValueA" (13
        ' characters) keeps its right 9 characters, "SetValueA", which is used in the message.
        sName = mod_Functions_StringRight(e1.Name, e1.Name.Length - 4)

        ' Until loading is finished, the text is left exactly as it was set.
        If bFormCompletelyLoaded Then
            e1.Text = mod_Strings_CheckAndFormatValue(e1.Text, _
                                                      11, _
                                                      -11, _
                                                      "The """ & sName & """ value must not", _
                                                      "V", _
                                                      "0.00", _
                                                      sName, _
                                                      False)
        End If
    End Sub

    ''' <summary>
    ''' Writes the ADC multiplexer settings (FSP095, as SendModuleParameters names it): the number of
    ''' ignored ADC results after switching (two hex digits), the channel selection (one hex digit,
    ''' channel 1 in bit 0) and the multiplexer enable (one hex digit).
    ''' </summary>
    Private Sub SetADCMultiplexerConfiguartion()
        Dim iChannelMask As Integer = 0
        Dim iChannel As Integer
        For iChannel = 1 To 4
            If CType(TabIC_HAUS_Configuration.Controls("chk_ADCMuxChannel" & iChannel), CheckBox).Checked Then
                iChannelMask = iChannelMask + CInt(2 ^ (iChannel - 1))
            End If
        Next
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP095_ADC_MultiplexerConfiguration", _
                                          mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_NmbOfIgnoredADCResultOutputs.Text), 2) & _
                                          mod_Convert_LongToHexString(iChannelMask, 1) & _
                                          mod_Convert_LongToHexString(Math.Abs(CInt(chk_UseMultiplexer.Checked)), 1))
    End Sub

#End Region

End Class
End Namespace
