' Feeds this form's live readings into a shared data-logger table and sets up the data-storage,
' redundant current-sensor comparator and 24-bit ADC calibration child controls for this module.
' DataLogger_Fill scans the global FriendGlobal_strctDataLogger slots and fills in value, unit and
' display format for the channels that this form owns. The Init routines copy strctModulePosition
' into the child controls, so that structure must hold the module's USI and module numbers before
' they run. The redundant-sensor write sends two commands to the USB send buffer in a fixed order:
' first the comparator limits, then a configuration value built from the combo box and the
' comparator checkbox.
Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class2_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "DataLogger"

    ''' <summary>
    ''' Only slots 1 through 20 are visited, so index 0 is never read. A slot is filled only when it
    ''' is marked in use and this form's Name contains the slot's owner string, so several forms can
    ''' share the table without overwriting each other's channels.
    ''' </summary>
    Private Sub DataLogger_Fill()
        For a As Integer = 1 To 20
            If FriendGlobal_strctDataLogger(a).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(a).sDLChannelInUseByThisForm) = True Then
                ' The channel name must match one of these literals exactly. A name not listed
                ' leaves the slot's previous value, unit and format untouched. The voltage
                ' channels use "0.000", so 1.23456 shows as "1.235".
                Select Case FriendGlobal_strctDataLogger(a).sDLCurrentChannelName
                    Case "Interl. direct value thresh. pos."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dThresholdAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. filtered value thresh. pos."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dThresholdAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. direct value thresh. neg."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dThresholdAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. filtered value thresh. neg."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dThresholdAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. direct value pos."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dInputAnIntlkPosDirect
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. filtered value pos."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dInputAnIntlkPosFilter
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. direct value neg."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dInputAnIntlkNegDirect
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    Case "Interl. filtered value neg."
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dInputAnIntlkNegFilter
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "0.000"

                    ' The "00" format rounds to a whole number with at least two digits, so 7.6
                    ' shows as "08".
                    Case "Temperature ADC frontend"
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dFSP053_HDC1080_TemperatureValues
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "00"

                    ' Six decimal places are kept for the main ADC, so 1.2345678 shows as
                    ' "01.234568".
                    Case "Main 24Bit ADC"
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dMainADCValue
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "V"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "00.000000"

                    Case "Environment temperature"
                        FriendGlobal_strctDataLogger(a).dDLCurrentChannelValue = dFSP068_INA237_TemperatureValues
                        FriendGlobal_strctDataLogger(a).sDLChannelUnit = "°C"
                        FriendGlobal_strctDataLogger(a).sDLChannelValueFormat = "00"
                End Select
            End If
        Next a
    End Sub

#End Region

#Region "DataStorage"
    Private Sub DataStorage_Init()

        ' The data-storage control takes the same USI and module numbers as the form. Each stored
        ' address is treated as 32 bits wide.
        UserControl_DataStorage.piParentUSINr = strctModulePosition.iUSINr
        UserControl_DataStorage.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_DataStorage.piBitPerAddress = 32

        Dim plstDataSourceEntries As New List(Of MultiDimList)
        Dim plstChannelNames As New List(Of String)

        plstChannelNames.Clear()
        plstChannelNames.Add("ADC result")
        ' A single source, "ADC results", carries one channel, "ADC result". Because VB's "/" is
        ' floating-point division, the filter's third argument is 11 / 2^23, about 1.311E-06, not
        ' zero.
        plstDataSourceEntries.Add(New MultiDimList("ADC results", _
                                                   New uc_DS_Filter_1(12, 16, 11 / 8388608), _
                                                   plstChannelNames))


        ' The list is handed over only after it has been fully built.
        UserControl_DataStorage.plstDataSourceEntriesADV = plstDataSourceEntries


    End Sub
#End Region

#Region "Redundant current sensor setup"

    ''' <summary>
    ''' The properties are set before chk_ExpandControl_DoWork so that the control applies the
    ''' collapsed, comparator-off state. The field colours are then reset so that these start values
    ''' show as unchanged.
    ''' </summary>
    Private Sub Redundant_DCCT_Init()
        cc_Redundant_DCCT_Thrs.pbchk_ExpandControl = False
        cc_Redundant_DCCT_Thrs.psControlName = "Redundant DCCT Thresholds"
        cc_Redundant_DCCT_Thrs.pbchk_ComparatorActivated = False


        cc_Redundant_DCCT_Thrs.chk_ExpandControl_DoWork()
        cc_Redundant_DCCT_Thrs.ChangeAllFieldBackColorsToUnchangedFieldContent()

        cbo_DataSource_Difference_Calculator_Redundant.Items.Clear()
        cbo_DataSource_Difference_Calculator_Redundant.Items.Add("PayloadRx_1_data[23..0]")
        cbo_DataSource_Difference_Calculator_Redundant.Items.Add("PayloadRx_2_data[23..0]")
        ' Index 0 selects PayloadRx_1 as the default source. The back colour is set after the
        ' selection so that the combo also starts in the unchanged colour.
        cbo_DataSource_Difference_Calculator_Redundant.SelectedIndex = 0
        cbo_DataSource_Difference_Calculator_Redundant.BackColor = mod_Constants.ProjectWideConstants.cColorBackUnchanged
    End Sub


    ''' <summary>
    ''' The button only delegates, so the same write can be triggered from code.
    ''' </summary>
    Private Sub btn_WriteRedundantDCCTSettingsIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteRedundantDCCTSettingsIntoModuleRAM.Click
        Write_FSP083_FSP084_RedundantDCCTSettings()
    End Sub

    Private Sub Write_FSP083_FSP084_RedundantDCCTSettings()

        Dim lDataValue As Long = 0

        ' The limits string is queued before the configuration write, so the module receives the
        ' thresholds ahead of the enable and source bits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Redundant_DCCT_Thrs", cc_Redundant_DCCT_Thrs.f_sFSPxxx_ComparatorLimits())
        ' Selecting the second source (PayloadRx_2) adds the value mod_Functions_GenerateBitValue
        ' gives for bit 7. The first source adds nothing.
        If cbo_DataSource_Difference_Calculator_Redundant.SelectedIndex = 1 Then
            lDataValue += mod_Functions_GenerateBitValue(7, True)
        End If
        ' The comparator checkbox state decides bit 0. With both off, lDataValue stays 0.
        lDataValue += mod_Functions_GenerateBitValue(0, cc_Redundant_DCCT_Thrs.pbchk_ComparatorActivated)

        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Redundant_DCCT_Cfg", mod_Convert_LongToHexString(lDataValue, 2))
    End Sub

#End Region

#Region "ADC Calibration"
    ''' <summary>
    ''' The calibration control is given the module position, the calibration tab's name as its
    ''' parent, and the FSP register names it reads and writes. Manual calibration starts off and
    ''' the FIFO flush button is shown.
    ''' </summary>
    Private Sub ADCCalibration_Init()
        UserControl_ADCCalibration_24Bits.piParentUSINr = strctModulePosition.iUSINr
        UserControl_ADCCalibration_24Bits.piParentModuleNr = strctModulePosition.iModuleNr
        UserControl_ADCCalibration_24Bits.psParentName = Me.TabCalibration.Name

        UserControl_ADCCalibration_24Bits.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration_24Bits.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration_24Bits.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
        UserControl_ADCCalibration_24Bits.psFSPxxx_OnChipADCScale = "FSP065_OnChipScale"
        UserControl_ADCCalibration_24Bits.pchk_CalibrateManually = False

        UserControl_ADCCalibration_24Bits.pbtn_FlushFifo_Visible = True

    End Sub
#End Region
End Class
End Namespace
