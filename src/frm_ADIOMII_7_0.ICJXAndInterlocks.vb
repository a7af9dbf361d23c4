' Builds and sends the IC-JX port configuration, keeps the ADC multiplexer controls in step with
' their checkboxes, and fills the interlock list control with 32 entries that are later packed
' into interlock mask words. Configuration commands go through mod_Events_WriteIntoUSBSendBuffer,
' and every IC-JX write starts with a header byte from
' GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode. InitInterlockListControl adds entries whose
' counters and names run from 0 to 31. WriteFSP011_InterlockMasksConfiguration reads those same
' indices 0 to 31 back, so it relies on the full list already being built. SetICHausConfiguration
' sends nothing until bFormCompletelyLoaded is True, so control events fired while the form is
' still loading are ignored.
Option Strict Off
Option Explicit On

Imports System.Threading.Thread
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ADIOMII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts
    Implements IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    ''' <summary>
    ''' Queues four write commands to FSP090_ICJX_Port_Configword, one each for registers 22, 12, 24
    ''' and 14, in that order. Each command is a header byte followed by four digits of data. It
    ''' runs when any nibble bit control changes, when the write button is clicked, and when the
    ''' independence checkbox handler calls it. The Mode bit in every header follows
    ''' chk_ICJXRunsIndependently.Checked.
    ''' </summary>
    Friend Sub SetICHausConfiguration() Handles ctr_ICJXIOBitsNibble3.ControlChanged, ctr_ICJXIOBitsNibble0.ControlChanged, ctr_ICJXIOBitsNibble1.ControlChanged, ctr_ICJXIOBitsNibble2.ControlChanged, btn_WriteICJXConfiguartionIntoModuleRAM.Click
        Dim ilConfigWord As Int64
        ' Both flags stay constant here, so each header this method sends has the read bit clear
        ' and the bit-6 flag set.
        Dim bfsp090_bRDnWR As Boolean = False 'True: Read; False: Write
        Dim bfsp090_bDW2n As Boolean = True 'False: Word; True: Double Word

        If bFormCompletelyLoaded = True Then
            ilConfigWord = 0
            ' This is the first term, so it is assigned rather than added. Each unchecked nibble
            ' mode box sets the top bit of its nibble: 15, 11, 7 or 3. For example, nibble 3 and
            ' nibble 0 unchecked give 32768 + 8 = 32776.
            If chk_ICJXIOModeNibble3.Checked = False Then ilConfigWord = 32768
            If chk_ICJXIOModeNibble2.Checked = False Then ilConfigWord = ilConfigWord + 2048
            If chk_ICJXIOModeNibble1.Checked = False Then ilConfigWord = ilConfigWord + 128
            If chk_ICJXIOModeNibble0.Checked = False Then ilConfigWord = ilConfigWord + 8

            ' Register 22 gets the mode word as four hex digits. Int64 is enough because the
            ' largest sum is 32768 + 2048 + 128 + 8 = 34952.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(bfsp090_bRDnWR, bfsp090_bDW2n, chk_ICJXRunsIndependently.Checked, 22) & mod_Convert_LongToHexString(ilConfigWord, 4))

            ' Register 12 gets the four nibble values, one hex digit each, with nibble 3 first so
            ' it becomes the most significant digit. For example, nibble values 1, 0, 15 and 2
            ' give the data "10F2".
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(bfsp090_bRDnWR, bfsp090_bDW2n, chk_ICJXRunsIndependently.Checked, 12) & mod_Convert_LongToHexString(ctr_ICJXIOBitsNibble3.piNibbleValue, 1) & mod_Convert_LongToHexString(ctr_ICJXIOBitsNibble2.piNibbleValue, 1) & mod_Convert_LongToHexString(ctr_ICJXIOBitsNibble1.piNibbleValue, 1) & mod_Convert_LongToHexString(ctr_ICJXIOBitsNibble0.piNibbleValue, 1))

            ' The fixed word is 85 + 512 + 2048 = 2645, which is &HA55. That sets bits 0, 2, 4, 6,
            ' 9 and 11. It does not depend on any control.
            ilConfigWord = 85 '= 0101 0101
            ilConfigWord = ilConfigWord + System.Convert.ToInt32(512.0)
            ilConfigWord = ilConfigWord + System.Convert.ToInt32(2048.0)

            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(bfsp090_bRDnWR, bfsp090_bDW2n, chk_ICJXRunsIndependently.Checked, 24) & mod_Convert_LongToHexString(ilConfigWord, 4))

            ' A checked box sends all sixteen bits set (&HFFFF) to register 14. Otherwise it sends
            ' 0000.
            If chk_FlashingLEDs.Checked = True Then
                ilConfigWord = 65535 'Set the LED Flashing Bits (active low)
            Else
                ilConfigWord = 0
            End If
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(bfsp090_bRDnWR, bfsp090_bDW2n, chk_ICJXRunsIndependently.Checked, 14) & mod_Convert_LongToHexString(ilConfigWord, 4))
        End If
    End Sub

    ''' <summary>
    ''' Packs one header byte and returns it as two hex digits. Bit 7 is set for a read, bit 6 for
    ''' nByteWord, bit 5 for Mode, and bits 0 to 4 hold the register address. Any address above
    ''' &amp;H1F is forced to 31, so it cannot spill into the flag bits. Example: a write, nByteWord
    ''' True, Mode True and register 22 give 64 + 32 + 22 = 118, which is "76". With Mode False the
    ''' same call gives 86, which is "56".
    ''' </summary>
    Private Function GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(ByVal RDnWr As Boolean, ByVal nByteWord As Boolean, ByVal Mode As Boolean, ByVal RegisterAddress As Integer) As String
        Dim ilConfigWord As Integer 'FSP090_ICJX_Port_Configword
        ilConfigWord = 0
        If RDnWr = True Then
            ilConfigWord = ilConfigWord + System.Convert.ToInt32(128.0)
        End If
        If nByteWord = True Then
            ilConfigWord = ilConfigWord + System.Convert.ToInt32(64.0)
        End If
        If Mode = True Then
            ilConfigWord = ilConfigWord + System.Convert.ToInt32(32.0)
        End If
        If RegisterAddress <= &H1F Then
            ilConfigWord = ilConfigWord + RegisterAddress
        Else
            ilConfigWord = ilConfigWord + 31
        End If

        Return mod_Convert_LongToHexString(ilConfigWord, 2)
    End Function


    ''' <summary>
    ''' Runs two select-then-read pairs. Each FSP090 write sets the read bit with data "0000" to
    ''' choose a register: first 22, then 0. Each write is followed by an RD of FSP091_ICJX_RD_Data.
    ''' The queue order matters, because each read must follow the write that selects its register.
    ''' Example header for register 22 with Mode True: 128 + 64 + 32 + 22 = 246, which is "F6".
    ''' </summary>
    Private Sub Read_IO_StageValuesFromInputPorts()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(True, True, chk_ICJXRunsIndependently.Checked, 22) & "0000")

        'Read Port Values and update IO StageValues.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_ICJX_RD_Data", "")

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_ICJX_Port_Configword", GenICJXFSPConfig_RegAddr_RDnWR_nByteWord_Mode(True, True, chk_ICJXRunsIndependently.Checked, 0) & "0000")

        'Send Read FSP091.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_ICJX_RD_Data", "")
    End Sub

    ''' <summary>
    ''' Only changes the look of the sending checkbox: green with the enabled text when checked,
    ''' coral with the disabled text otherwise. No command is sent here.
    ''' </summary>
    Private Sub chk_ICJXLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ICJXLiveView.CheckedChanged
        Dim chk_Sender As CheckBox = sender
        If chk_Sender.Checked = True Then
            chk_Sender.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            chk_Sender.Text = "Live View Enabled"
        Else
            chk_Sender.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            chk_Sender.Text = "Live View Disabled"
        End If
    End Sub

    ''' <summary>
    ''' When the box is unchecked, its text reads "runs independently" and every nibble label, mode
    ''' box and bit control is disabled. When it is checked, the text reads "PCA controlled" and
    ''' those controls are enabled again.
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
            ' A nibble's bit control is editable only while its mode box is unchecked. That
            ' matches SetICHausConfiguration, where an unchecked mode box is the case that sets
            ' that nibble's bit in register 22.
            ctr_ICJXIOBitsNibble3.Enabled = Not chk_ICJXIOModeNibble3.Checked
            ctr_ICJXIOBitsNibble3.pbUserEnable = Not chk_ICJXIOModeNibble3.Checked
            ctr_ICJXIOBitsNibble2.Enabled = Not chk_ICJXIOModeNibble2.Checked
            ctr_ICJXIOBitsNibble2.pbUserEnable = Not chk_ICJXIOModeNibble2.Checked
            ctr_ICJXIOBitsNibble1.Enabled = Not chk_ICJXIOModeNibble1.Checked
            ctr_ICJXIOBitsNibble1.pbUserEnable = Not chk_ICJXIOModeNibble1.Checked
            ctr_ICJXIOBitsNibble0.Enabled = Not chk_ICJXIOModeNibble0.Checked
            ctr_ICJXIOBitsNibble0.pbUserEnable = Not chk_ICJXIOModeNibble0.Checked
        End If
        ' Resends the whole configuration so the Mode bit in each header matches the new checkbox
        ' state. During form load this call does nothing, because of the bFormCompletelyLoaded
        ' guard.
        SetICHausConfiguration()
    End Sub

    ''' <summary>
    ''' Turning the multiplexer on enables the mux settings. Each channel's value labels then follow
    ''' that channel's checkbox. Turning it off disables everything and resets the muxed value texts
    ''' to "---".
    ''' </summary>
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

            ' The labels are looked up by name in the Controls collection of TabEnvironment_data,
            ' and the checkboxes in the Controls collection of TabIC_HAUS_Configuration. Renaming
            ' or moving any of these controls breaks the lookup.
            For ilIndex = 1 To 4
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
            lbl_MuxedADCValueChannel1.Text = "---"
            lbl_MuxedADCValueChannel2.Text = "---"
            lbl_MuxedADCValueChannel3.Text = "---"
            lbl_MuxedADCValueChannel4.Text = "---"
        End If
    End Sub
    ''' <summary>
    ''' Shared by all four channel checkboxes. The channel number is the last character of the
    ''' sender's name, so "chk_ADCMuxChannel3" drives lbl_ADCValueChannel3 and
    ''' lbl_MuxedADCValueChannel3. This only works for single-digit channel numbers.
    ''' </summary>
    Private Sub chk_ADCMuxChannelx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ADCMuxChannel1.CheckedChanged, chk_ADCMuxChannel2.CheckedChanged, chk_ADCMuxChannel3.CheckedChanged, chk_ADCMuxChannel4.CheckedChanged
        Dim chk_Sender As CheckBox = sender
        TabEnvironment_data.Controls("lbl_ADCValueChannel" & mod_Functions_StringRight(chk_Sender.Name, 1)).Enabled = chk_Sender.Checked
        TabEnvironment_data.Controls("lbl_MuxedADCValueChannel" & mod_Functions_StringRight(chk_Sender.Name, 1)).Enabled = chk_Sender.Checked
    End Sub


    Private Sub tbo_NmbOfIgnoredADCResultOutputs_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_NmbOfIgnoredADCResultOutputs.Leave
        Dim Sender_Name As String

        ' Drops the first four characters, the "tbo_" prefix, leaving
        ' "NmbOfIgnoredADCResultOutputs". That text is used in the validation message and as the
        ' value's label.
        Sender_Name = mod_Functions_StringRight(tbo_NmbOfIgnoredADCResultOutputs.Name, tbo_NmbOfIgnoredADCResultOutputs.Name.Length - 4)

        If bFormCompletelyLoaded Then
            ' Checks the entered text with the limits 255 and 1 and the format "000", then writes
            ' the result back into the text box. This only happens once the form has finished
            ' loading.
            tbo_NmbOfIgnoredADCResultOutputs.Text = mod_Strings_CheckAndFormatValue(tbo_NmbOfIgnoredADCResultOutputs.Text, 255, 1, "The """ & Sender_Name & """ values after mux switching must not", "", "000", Sender_Name, False)
        End If
    End Sub

    ''' <summary>
    ''' Sets the list control's current properties and then calls AddNewInterlockToAllLists, once
    ''' per entry. The entries are added in this order: digital interlocks 0 to 11, main contactor
    ''' at 12, an unused bit at 13, ADC comparators 14 to 23, USI highspeed 24 to 26, and unused
    ''' bits 27 to 31. That is 32 entries in all. Each entry sets the full property set, so no value
    ''' is carried over from the entry before it.
    ''' </summary>
    Private Sub InitInterlockListControl()
        ' The new interlock model is switched on and its checkbox hidden, so the user cannot turn
        ' it off. With the model on, WriteFSP011_InterlockMasksConfiguration sends three mask
        ' words instead of two.
        InterlocklistControl.pbchk_NewInterlockModel_Checked = True
        InterlocklistControl.pbcbo_PSSInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ExternalControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_ModuleControllerLockInterlockBit_Visible = False
        InterlocklistControl.pbcbo_MainContactorInterlockBit_Visible = True
        InterlocklistControl.piMaxNumberOfTripLines = 1
        InterlocklistControl.pbchk_NewInterlockModel_Visible = False

        InterlocklistControl.pbchk_NewInterlockModel_Checked = True

        Dim i As Integer = 0
        For i = 0 To 11
            InterlocklistControl.piInterlockType = 7
            ' Names run from "Digital Interlock 01" to "Digital Interlock 12" for loop values 0 to
            ' 11.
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
        ' Among the default entries, this is the only one marked conditionally enabled. So with
        ' the defaults, only bit 12 is set in the third FSP011 mask word.
        InterlocklistControl.pbInterlockConditionallyEnabled = True

        InterlocklistControl.AddNewInterlockToAllLists()

        'Unused bit 13
        InterlocklistControl.piInterlockType = 0
        InterlocklistControl.psInterlockName = "Unused Bit 13"
        InterlocklistControl.psInterlockTFTDisplayedName = InterlocklistControl.psInterlockName
        ' Marked not in use, not connectable to any trip line, and with pending and memorized
        ' capture both off. With these defaults, bit 13 is set in the first two mask words.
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
        ' Ten comparator entries. Indices 14 and 15 are the main ADC and get type 1; indices 16 to
        ' 23 get type 6. Even indices are negative comparators and odd indices are positive
        ' comparators.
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
                    ' Main ADC thresholds are -11 for the negative comparator and 10.4 for the
                    ' positive one. Generic comparators use cdMinDACOffsetValue for negative and
                    ' 10 for positive.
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
                    ' The counter advances only after a positive comparator, so each generic pair
                    ' shares one number: 16 and 17 are "Generic ADC 01", and 22 and 23 are
                    ' "Generic ADC 04".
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
            ' Unlike every other entry, the comparators start with the not-pending and
            ' not-memorized flags both False.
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
        ' Loop values 24 to 26 become "USI Highspeed 01" to "03".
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

            ' Only the first USI entry captures pending and memorized states. Entries 25 and 26
            ' have both captures off, so their bits are set in the first two mask words.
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

        ' The last five entries are unused and named "Unused Bit 27" to "Unused Bit 31". Like bit
        ' 13, each has capture off, so each sets its bit in the first two mask words.
        For i = 27 To 31
            InterlocklistControl.piInterlockType = 0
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

    ''' <summary>
    ''' Sends the FSP011 mask words first, then calls WriteFSP121_Generic_ADCs_ComparatorThresholds.
    ''' </summary>
    Private Sub btn_WriteInterlockMasksConfigurationIntoModuleRAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteInterlockMasksConfigurationIntoModuleRAM.Click
        WriteFSP011_InterlockMasksConfiguration()
        WriteFSP121_Generic_ADCs_ComparatorThresholds()
    End Sub

    ''' <summary>
    ''' Walks entries 0 to 31 and builds three words from them. The first word sets a bit where
    ''' pending capture is off, the second where memorized capture is off, and the third where the
    ''' entry is conditionally enabled. Int64 is used because bit 31 can push a sum past the Int32
    ''' range. With the defaults from InitInterlockListControl, the first two words have bits 13,
    ''' 25, 26 and 27 to 31 set, and the third has only bit 12.
    ''' </summary>
    Private Sub WriteFSP011_InterlockMasksConfiguration()
        Dim ilFSP011_Value0 As Int64
        Dim ilFSP011_Value4 As Int64
        Dim ilFSP011_Value8 As Int64
        Dim iLoop As Integer

        ilFSP011_Value0 = 0
        ilFSP011_Value4 = 0
        ilFSP011_Value8 = 0

        For iLoop = 0 To 31
            InterlocklistControl.piInterlockBitIndex = iLoop
            ' Selecting the index and then reading from the list loads that entry's values into
            ' the control's properties, which the next three lines read.
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

            ilFSP011_Value0 = ilFSP011_Value0 + mod_Functions_GenerateBitValue(iLoop, Not InterlocklistControl.pbCapturePendingInterlock)
            ilFSP011_Value4 = ilFSP011_Value4 + mod_Functions_GenerateBitValue(iLoop, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            ilFSP011_Value8 = ilFSP011_Value8 + mod_Functions_GenerateBitValue(iLoop, InterlocklistControl.pbInterlockConditionallyEnabled)
        Next iLoop

        'Write FSP011_ModuleInterlocksMask_n
        If InterlocklistControl.pbchk_NewInterlockModel_Checked = True Then
            ' With the new model, the three words go out as 24 hex digits: conditional enable,
            ' then memorized, then pending. Otherwise only the memorized and pending words are
            ' sent, as 16 digits.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ilFSP011_Value8, 8) & mod_Convert_LongToHexString(ilFSP011_Value4, 8) & mod_Convert_LongToHexString(ilFSP011_Value0, 8))
        Else
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", mod_Convert_LongToHexString(ilFSP011_Value4, 8) & mod_Convert_LongToHexString(ilFSP011_Value0, 8))
        End If

    End Sub

    ''' <summary>
    ''' Sends three two-digit fields to FSP064_InterlockSelectMUX, in this order: the main
    ''' contactor, PSS and external controller lock bit numbers. Each number first passes through
    ''' mod_Functions_CheckSmallerZero. InitInterlockListControl shows the selector only for the
    ''' main contactor bit and hides the other two.
    ''' </summary>
    Friend Sub WriteFSP064_InterlockSelectMUX()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_InterlockSelectMUX", mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForMainContactor), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForPSS), 2) & mod_Convert_LongToHexString(mod_Functions_CheckSmallerZero(InterlocklistControl.piInterlockBitNumberForExternalControllerLock), 2))
    End Sub

End Class
End Namespace
