Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The MFU's diagnosis part: system configuration and diagnosis (raw FSP read and write, external RAM and its CSV file),
' the USI high speed configuration, the remote control (ON, OFF, RESET, set values A to D) and the convenient DAC
' setting, whose values reach the TFT form through mod_Events. Each job is run on the tab the user opens for it.
Partial Public Class MFUFamilyTests

    ''' <summary> The user control on its tab page, found by its name on the form. </summary>
    Private Shared Function UserControlOnItsTab(ByVal frm As Form, ByVal sName As String) As Control
        Return OnItsTab(Find(Of Control)(frm, sName))
    End Function

#Region "System configuration and diagnosis"
    ' Raw FSP write: USI 0, module 0, FSP 30, three bytes of hex data go out as they were typed (upper case).
    <Fact>
    Public Sub RawFSPWriteSendsTheEnteredHexData()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")
        Find(Of TextBox)(uc, "tbo_FSPDiagnosisFSPAddress").Text = "30"
        Find(Of TextBox)(uc, "tbo_FSPDiagnosisFSPDataWriteLengthInByte").Text = "3"
        Dim cbo As ComboBox = Find(Of ComboBox)(uc, "cbo_FSPDiagnosisFSPDataWrite")
        cbo.Text = "0ba2e8"
        LeaveBox(cbo)
        Press(frm, "btn_DiagFspWR")

        Dim r = Request("WR", "FSP030")
        Assert.Equal(0, r.iUSINr)
        Assert.Equal(0, r.iModuleNr)
        Assert.Equal("0BA2E8", r.sOptFSPData)
    End Sub

    ' Raw FSP read: the request goes out, the reply is shown in hex, and as volts (24 bits, signed) in the SDEC format.
    <Fact>
    Public Sub RawFSPReadShowsTheReplyInTheChosenFormat()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")
        Find(Of TextBox)(uc, "tbo_FSPDiagnosisFSPAddress").Text = "30"
        Press(frm, "btn_DiagFspRD")
        Request("RD", "FSP030")

        HandReply(&H1E, "0BA2E8")
        Dim tboRead As TextBox = Find(Of TextBox)(uc, "tbo_FSPDiagnosisFSPDataRead")
        Assert.Equal("0BA2E8", tboRead.Text)

        Find(Of ComboBox)(uc, "cbo_FSPDiagnosticsFSPDataReadFormat").SelectedIndex = 2
        Assert.Equal("1,0000", tboRead.Text)
    End Sub

    ' "Set local set value scaling factor" sends the chosen entry's index (1/400 is the fourth) as FSP249.
    <Fact>
    Public Sub LocalSetValueScalingFactorIsSentAsItsIndex()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")
        Find(Of ComboBox)(uc, "cbo_LocalSetvalueScalingFactor").SelectedItem = "1/400"
        Press(frm, "btn_LocalSetvalueScalingFactor")

        Assert.Equal("03", Request("WR", "FSP249_Local_Setvalue_Scaling_Factor").sOptFSPData)
    End Sub

    ' The module's scaling factor reply (FSP249) selects the entry in the box.
    <Fact>
    Public Sub LocalSetValueScalingFactorReplyEndsInItsBox()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")

        HandReply(&HF9, "05")

        Assert.Equal("1/1600", Find(Of ComboBox)(uc, "cbo_LocalSetvalueScalingFactor").Text)
    End Sub

    ' The second slope limiter's settings reply (FSP080, as the form writes them) ends in the C2 control, not in C1:
    ' threshold D is 1000 hex, 1.375 V.
    <Theory>
    <InlineData("cPCAModuleType_MFU_SE_7_1")>
    <InlineData("cPCAModuleType_MFU_SE_7_2")>
    <InlineData("cPCAModuleType_MFU_SE_7_3")>
    <InlineData("cPCAModuleType_MFU_SE_7_4")>
    Public Sub SecondSlopeLimiterReplyEndsInTheC2Control(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)

        HandReply(&H50, "00" & "1000" & New String("0"c, 54))

        Dim oC1 As Object = Find(Of Control)(frm, "SlopeLimiterControl_C1")
        Dim oC2 As Object = Find(Of Control)(frm, "SlopeLimiterControl_C2")
        Assert.Equal(1.375, CDbl(oC2.pdThreshold_D), 3)
        Assert.Equal(0.0, CDbl(oC1.pdThreshold_D), 3)
    End Sub

    ' "Write front lemo outputs": trigger out 2 in the high byte, trigger out 1 in the low byte (HIGH OUT is entry 22).
    <Fact>
    Public Sub FrontLemoOutputsAreWrittenAsFSP065()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")
        Find(Of ACU_Controls.MuxControl)(uc, "MuxControlTriggerOUT2").piMuxSelectedIndex = 22
        Find(Of ACU_Controls.MuxControl)(uc, "MuxControlTriggerOUT1").piMuxSelectedIndex = 1
        Press(frm, "btn_WriteFrontLemoOutIntoRAM")

        Assert.Equal("1601", Request("WR", "FSP065_FrontLemoMultiplexer").sOptFSPData)
    End Sub

    ' External RAM: "Measure values" sends the count + 2 (FSP248 write) and then reads; the replies' 32 bit words
    ' (11 V / 2^31 a step) go into the CSV file, one row a value.
    <Fact>
    Public Sub ExternalRAMValuesAreMeasuredAndWrittenIntoTheCSVFile()
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "ExtRAM_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sFolder)
        Try
            ProjectWideVariables.sExtRAMDataFile_Path = sFolder
            Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
            Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")
            Find(Of TextBox)(uc, "tbo_ExtRAMCountOfValues").Text = "2"
            Press(frm, "btn_StartMeasureValues")
            Assert.Equal("000004", Request("WR", "FSP248_SW_ReadExtRAMData").sOptFSPData)
            Assert.True(lstRequests.IndexOf(Request("WR", "FSP248_SW_ReadExtRAMData")) < lstRequests.IndexOf(Request("RD", "FSP248_SW_ReadExtRAMData")))

            HandReply(&HF8, "40000000" & "C0000000" & "00000000" & "00000000")
            Answering(DialogResult.OK, Sub() Press(frm, "btn_ExtRAMWriteValuesIntoCSVFile"))

            Dim asFiles() As String = Directory.GetFiles(sFolder, "ExtRAMData_*.csv")
            Assert.Single(asFiles)
            Dim asLines() As String = File.ReadAllLines(asFiles(0))
            Assert.Equal(4, asLines.Length)
            Assert.Equal("000000;40000000H;5,500000V", asLines(1))
            Assert.Equal("000001;C0000000H;-5,500000V", asLines(2))
        Finally
            ProjectWideVariables.sExtRAMDataFile_Path = String.Empty
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    ' A second measurement fills the buffer from its start again.
    <Fact>
    Public Sub ExternalRAMSecondMeasurementStartsAtTheFirstValue()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")
        Find(Of TextBox)(uc, "tbo_ExtRAMCountOfValues").Text = "1"
        Press(frm, "btn_StartMeasureValues")
        HandReply(&HF8, "40000000" & "40000000" & "40000000")
        Press(frm, "btn_StartMeasureValues")
        HandReply(&HF8, "20000000")

        Assert.Equal(2.75, mod_Variables.FriendGlobal_dMFUExtMemoryDataReadArray(0), 6)
    End Sub
#End Region

#Region "System configuration and diagnosis: rules and error paths"
    ' Hex data shorter than the data length: the user answers "No" and leading zeros fill it up.
    <Fact>
    Public Sub RawFSPWriteOfShortDataIsFilledWithLeadingZerosOnNo()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")
        Find(Of TextBox)(uc, "tbo_FSPDiagnosisFSPAddress").Text = "12"
        Find(Of TextBox)(uc, "tbo_FSPDiagnosisFSPDataWriteLengthInByte").Text = "4"
        Find(Of ComboBox)(uc, "cbo_FSPDiagnosisFSPDataWrite").Text = "AB"

        Dim lstCaptions As List(Of String) = Answering(DialogResult.No, Sub() Press(frm, "btn_DiagFspWR"))

        Assert.Contains("Data length missmatch", lstCaptions)
        Assert.Equal("000000AB", Request("WR", "FSP012").sOptFSPData)
    End Sub

    ' A character that is no hex digit is refused on leaving the box and removed.
    <Fact>
    Public Sub RawFSPWriteDataRefusesCharactersThatAreNoHexDigits()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUConfigurationDiagnosis")
        Dim cbo As ComboBox = Find(Of ComboBox)(uc, "cbo_FSPDiagnosisFSPDataWrite")
        cbo.Text = "0G12"

        Dim lstCaptions As List(Of String) = Answering(DialogResult.OK, Sub() LeaveBox(cbo))

        Assert.Contains("FSPDiagnosisFSPDataWrite-Illegal characters in USI string", lstCaptions)
        Assert.Equal("012", cbo.Text)
    End Sub
#End Region

#Region "USI high speed configuration"
    ' "Write USI high speed configuration" asks first; on Yes the 26 multiplexer indices go out as FSP064, word selectors
    ' 6..1, USI to system 10..01, data to USI 10..01 (the last digit is data to USI 01).
    <Fact>
    Public Sub USIHighSpeedConfigurationIsWrittenAfterYes()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUUSIHighSpeedConfiguration")
        Find(Of ACU_Controls.MuxControl)(uc, "DataToUSIMuxControl01").piMuxSelectedIndex = 6
        Find(Of ACU_Controls.MuxControl)(uc, "USIWordSelectorMuxControl6").piMuxSelectedIndex = 2

        Answering(DialogResult.Yes, Sub() Press(frm, "btn_WriteUSIHighSpeedConfiguration"))

        Dim sData As String = Request("WR", "FSP064_USIMultiplexer").sOptFSPData
        Assert.Equal(26, sData.Length)
        Assert.Equal("2"c, sData(0))
        Assert.Equal("1"c, sData(23))
        Assert.Equal("6"c, sData(25))
    End Sub

    ' On No nothing is written.
    <Fact>
    Public Sub USIHighSpeedConfigurationIsNotWrittenOnNo()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        UserControlOnItsTab(frm, "UserControl_MFUUSIHighSpeedConfiguration")

        Answering(DialogResult.No, Sub() Press(frm, "btn_WriteUSIHighSpeedConfiguration"))

        Assert.DoesNotContain(lstRequests, Function(r) r.sFSPNr = "FSP064_USIMultiplexer")
    End Sub

    ' frm_Setup's update (after a USI scan) lists the module on each USI slot in the "USI to system" multiplexers.
    <Fact>
    Public Sub USIToSystemMultiplexersListTheModulesFrmSetupFound()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUUSIHighSpeedConfiguration")
        Try
            mod_Variables.FriendGlobal_strctModuleInfo(6, 1).iAttributes = 1
            mod_Variables.FriendGlobal_strctModuleInfo(6, 1).MinRequirementsForPCA.sPCADescriptionShort = "ADC24 Class 1"

            mod_Events.mod_Events_frmSetup_to_frmMFU_UpdateUSIToSystemComboBoxes(Nothing, EventArgs.Empty)

            Dim cboItems = Find(Of ACU_Controls.MuxControl)(uc, "USIToSystemMuxControl04").pcboMuxItems
            Assert.Equal(10, cboItems.Count)
            Assert.Equal("USI No.06 ADC24 Class 1", cboItems(5).ToString())
            Assert.Equal("USI No.07 Unused", cboItems(6).ToString())
        Finally
            mod_Variables.FriendGlobal_strctModuleInfo(6, 1).iAttributes = 0
            mod_Variables.FriendGlobal_strctModuleInfo(6, 1).MinRequirementsForPCA.sPCADescriptionShort = Nothing
        End Try
    End Sub

    ' As the form opens, "USI to system" 01 takes the first ICM III / ADIOM slot and 02 the first 18 bit ADC II / ADC24
    ' slot found on the USIs.
    <Fact>
    Public Sub USIToSystemMultiplexersStartOnTheModulesFound()
        Try
            mod_Variables.FriendGlobal_strctModuleInfo(6, 1).iAttributes = 1
            mod_Variables.FriendGlobal_strctModuleInfo(6, 1).MinRequirementsForPCA.sPCADescriptionShort = "ADC24 Class 1"
            mod_Variables.FriendGlobal_strctModuleInfo(7, 1).iAttributes = 1
            mod_Variables.FriendGlobal_strctModuleInfo(7, 1).MinRequirementsForPCA.sPCADescriptionShort = "ICM III 7.0"

            Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
            Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUUSIHighSpeedConfiguration")

            Assert.Equal(6, Find(Of ACU_Controls.MuxControl)(uc, "USIToSystemMuxControl01").piMuxSelectedIndex)
            Assert.Equal(5, Find(Of ACU_Controls.MuxControl)(uc, "USIToSystemMuxControl02").piMuxSelectedIndex)
        Finally
            For iUSINr As Integer = 6 To 7
                mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, 1).iAttributes = 0
                mod_Variables.FriendGlobal_strctModuleInfo(iUSINr, 1).MinRequirementsForPCA.sPCADescriptionShort = Nothing
            Next
        End Try
    End Sub

    ' The module's FSP064 reply sets the multiplexers, one hex digit each in the written order.
    <Fact>
    Public Sub USIHighSpeedConfigurationReplyEndsInTheMultiplexers()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFUUSIHighSpeedConfiguration")

        HandReply(&H40, "300000" & "0000000000" & "0000000005")

        Assert.Equal(3, Find(Of ACU_Controls.MuxControl)(uc, "USIWordSelectorMuxControl6").piMuxSelectedIndex)
        Assert.Equal(5, Find(Of ACU_Controls.MuxControl)(uc, "DataToUSIMuxControl01").piMuxSelectedIndex)
    End Sub
#End Region

#Region "Remote control"
    ''' <summary>
    ''' Opens the remote control tab of an MFU 7.2 whose module answered the scan as the defined type (attribute bit 16):
    ''' its timer reads the status, and the replies (FSP001 bit 21 "remote", FSP013 bit 0 "PSU remote control via PCA and
    ''' USB") enable the command buttons on the next tick.
    ''' </summary>
    Private Function OpenRemoteControlInRemoteMode() As Form
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        mod_Variables.FriendGlobal_strctModuleInfo(0, 0).iAttributes = 1 Or &H10000
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFURemoteControl")
        RunProgramUntil(Function() lstRequests.Any(Function(r) r.sRDWR = "RD" And r.sFSPNr = "FSP013_PeripheralConfig"), "the remote control did not read FSP013")
        HandReply(&H1, "00200000")
        HandReply(&HD, "01")
        RunProgramUntil(Function() Find(Of Button)(uc, "btn_RemoteControlPSU_ON").Enabled, "ON was not enabled")
        lstRequests.Clear()
        Return frm
    End Function

    ''' <summary> The user clicks the button with the given mouse button (the set value buttons act on MouseDown). </summary>
    Private Shared Sub MouseDownOn(ByVal ctl As Control, ByVal eButton As MouseButtons)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {New MouseEventArgs(eButton, 1, 2, 2, 0)})
    End Sub

    Private Function ModuleCommands() As List(Of String)
        Return lstRequests.Where(Function(r) r.sFSPNr = "FSP010_ModuleCommands").Select(Function(r) r.sOptFSPData).ToList()
    End Function

    ' The timer reads the PSU status every second, and in remote mode ON asks first and then sends 0, 1, 0 as FSP010.
    <Fact>
    Public Sub RemoteControlONSendsTheSwitchOnCommandAfterYes()
        Dim frm As Form = OpenRemoteControlInRemoteMode()

        Dim lstCaptions As List(Of String) = Answering(DialogResult.Yes, Sub() Press(frm, "btn_RemoteControlPSU_ON"))

        Assert.Contains("Switching ON?", lstCaptions)
        Assert.Equal(New List(Of String) From {"00", "01", "00"}, ModuleCommands())
    End Sub

    ' OFF and RESET send their command word between two zeros, without asking.
    <Theory>
    <InlineData("btn_RemoteControlPSU_OFF", "02")>
    <InlineData("btn_RemoteControlPSU_RESET", "03")>
    Public Sub RemoteControlOFFAndRESETSendTheirCommand(ByVal sButton As String, ByVal sCommand As String)
        Dim frm As Form = OpenRemoteControlInRemoteMode()

        Press(frm, sButton)

        Assert.Equal(New List(Of String) From {"00", sCommand, "00"}, ModuleCommands())
    End Sub

    ' "Set and send set value A" to "D" in volts: 1 V as 6 hex digits of 11 V / 2^23 steps.
    <Theory>
    <InlineData("A", "FSP030_SetValue_A")>
    <InlineData("C", "FSP032_SetValue_C")>
    Public Sub RemoteControlSetValueIsSent(ByVal sValue As String, ByVal sFSP As String)
        Dim frm As Form = OpenRemoteControlInRemoteMode()
        Find(Of TextBox)(frm, "tbo_RemoteControlSetValue_" & sValue).Text = "1"

        MouseDownOn(Find(Of Button)(frm, "btn_RemoteControlSetAndSendSetValue" & sValue), MouseButtons.Left)

        Assert.Equal("0BA2E8", Request("WR", sFSP).sOptFSPData)
        Assert.Equal("1,00", Find(Of TextBox)(frm, "tbo_RemoteControlSetValue_" & sValue).Text)
    End Sub

    ' A set value in amperes is sent as its share of the PSU's Imax (PSU data tab) times 10 V: 50 A of 200 A is 2.5 V.
    <Fact>
    Public Sub RemoteControlSetValueInAmperesIsScaledByImax()
        Dim frm As Form = OpenRemoteControlInRemoteMode()
        Find(Of TextBox)(Find(Of Control)(frm, "UserControl_MFUPSUData"), "tbo_ImaxPositive").Text = "200"
        Find(Of TextBox)(frm, "tbo_SetValue_PhysicalQuantity_A").Text = "A"
        Find(Of TextBox)(frm, "tbo_RemoteControlSetValue_A").Text = "50"

        MouseDownOn(Find(Of Button)(frm, "btn_RemoteControlSetAndSendSetValueA"), MouseButtons.Left)

        Assert.Equal("1D1745", Request("WR", "FSP030_SetValue_A").sOptFSPData)
    End Sub

    ' "PSU remote control via PCA and USB": a click sets bit 0 of FSP013 through the bit manipulation FSP241.
    <Fact>
    Public Sub RemoteControlAccessCheckBoxSetsBit0OfFSP013()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFURemoteControl")
        Dim chk As CheckBox = Find(Of CheckBox)(uc, "chk_PSURemoteControlViaPCAAndUSB")

        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(chk, New Object() {EventArgs.Empty})

        Assert.Equal("0D0001", Request("WR", "FSP241_SW_BitManipulation").sOptFSPData)
        Assert.Equal("Changing remote access - please wait.", chk.Text)
    End Sub

    ' The status reply (FSP001) ends in the status labels: bit 21 remote, status nibble 5 "Unit is on", bit 5 tripline.
    <Fact>
    Public Sub RemoteControlStatusReplyEndsInItsLabels()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFURemoteControl")

        HandReply(&H1, "00251020")

        Assert.Equal("Remote operation", Find(Of Label)(uc, "lbl_RemoteControlRemoteLocalPSUStatus").Text)
        Assert.Equal("Unit is on", Find(Of Label)(uc, "lbl_RemoteControlDisplayPSUStatus").Text)
        Assert.Equal("Current Command: ON", Find(Of Label)(uc, "lbl_RemoteControlCommandOut").Text)
        Assert.Equal("Tripline OK", Find(Of Label)(uc, "lbl_RemoteControlNoInterlocks").Text)
    End Sub

    ' The external tripline reply (FSP069) colours tripline label n by bit n-1: set is green, clear is coral.
    <Fact>
    Public Sub RemoteControlTriplineReplyColoursTheTriplineLabels()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFURemoteControl")

        HandReply(&H45, "0201")

        Assert.Equal(ProjectWideConstants.cColorLightGreen, Find(Of Label)(uc, "lbl_RemoteControlUSITripline01").BackColor)
        Assert.Equal(ProjectWideConstants.cColorLightCoral, Find(Of Label)(uc, "lbl_RemoteControlUSITripline02").BackColor)
        Assert.Equal(ProjectWideConstants.cColorLightGreen, Find(Of Label)(uc, "lbl_RemoteControlUSITripline10").BackColor)
    End Sub

    ' The actual value A reply (FSP020, 24 bits) is shown scaled by Imax / 10 V: half scale (5.5 V) of 200 A is 110 A;
    ' the data logger's "ActualValue A" channel of this form records the same value (MFU 7.0 has its own decoder).
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_0")>
    <InlineData("cPCAModuleType_MFU_7_2")>
    Public Sub RemoteControlActualValueReplyIsScaledByImax(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFURemoteControl")
        Find(Of TextBox)(Find(Of Control)(frm, "UserControl_MFUPSUData"), "tbo_ImaxPositive").Text = "200"
        mod_Variables.FriendGlobal_strctDataLogger(1).bDLChannelInUse = True
        mod_Variables.FriendGlobal_strctDataLogger(1).sDLChannelInUseByThisForm = frm.Name
        mod_Variables.FriendGlobal_strctDataLogger(1).sDLCurrentChannelName = "ActualValue A"

        HandReply(&H14, "400000")

        Assert.Equal("110,000000V", Find(Of Label)(uc, "lbl_ActValueA_FSP020").Text)
        Assert.Equal(110.0, mod_Variables.FriendGlobal_strctDataLogger(1).dDLCurrentChannelValue, 6)
        mod_Functions.mod_Functions_InitDataLoggerArray()
    End Sub
    ' "Prepare module for reset" asks first; on OK every open PSM II / SCM III form prepares its module (PSM II 7.0:
    ' FSP010 slave command 5000 at its own slot).
    <Fact>
    Public Sub RemoteControlPrepareForResetPreparesTheOpenPowerModules()
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortA_7_0, 1, 2)
        Dim frm As Form = OpenRemoteControlInRemoteMode()

        Dim lstCaptions As List(Of String) = Answering(DialogResult.OK, Sub() Press(frm, "btn_PrepareModuleForReset"))

        Assert.Contains("Prepare for reset", lstCaptions)
        Dim r = Request("WR", "FSP010_ModuleCommands_Slave")
        Assert.Equal(1, r.iUSINr)
        Assert.Equal(2, r.iModuleNr)
        Assert.Equal("5000", r.sOptFSPData)
    End Sub
    ' A double click on the unit box switches between V and the set value's unit on the PSU data tab.
    <Fact>
    Public Sub RemoteControlUnitDoubleClickSwitchesToThePSUDataUnit()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFURemoteControl")
        Find(Of ComboBox)(Find(Of Control)(frm, "UserControl_MFUPSUData"), "cbo_SetValue_PhysicalQuantity_D").SelectedItem = "Current in A"
        Dim tbo As TextBox = Find(Of TextBox)(uc, "tbo_SetValue_PhysicalQuantity_D")
        Dim miDoubleClick As MethodInfo = GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic)

        miDoubleClick.Invoke(tbo, New Object() {EventArgs.Empty})
        Assert.Equal("A", tbo.Text)
        miDoubleClick.Invoke(tbo, New Object() {EventArgs.Empty})
        Assert.Equal("V", tbo.Text)
    End Sub

#End Region

#Region "Remote control: rules and error paths"
    ' Without the PSU's remote access through PCA (FSP013 bit 0 clear) the command buttons stay disabled.
    <Fact>
    Public Sub RemoteControlCommandsStayDisabledWithoutRemoteAccess()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        mod_Variables.FriendGlobal_strctModuleInfo(0, 0).iAttributes = 1 Or &H10000
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFURemoteControl")
        RunProgramUntil(Function() lstRequests.Any(Function(r) r.sFSPNr = "FSP013_PeripheralConfig"), "the remote control did not read FSP013")
        HandReply(&H1, "00200000")
        HandReply(&HD, "00")
        lstRequests.Clear()
        RunProgramUntil(Function() lstRequests.Any(Function(r) r.sFSPNr = "FSP013_PeripheralConfig"), "the remote control did not read FSP013")

        Assert.False(Find(Of Button)(uc, "btn_RemoteControlPSU_ON").Enabled)
        Assert.False(Find(Of Button)(uc, "btn_RemoteControlSetAndSendSetValueA").Enabled)
        Assert.Equal("PSU remote control via backplane and external control system.", Find(Of CheckBox)(uc, "chk_PSURemoteControlViaPCAAndUSB").Text)
    End Sub

    ' An interlock pending on another open module (PSM II at USI 1, module 3: FSP004 memorized and pending masks, bit 5
    ' pending) is listed on the next tick, and ON is refused while the list holds it.
    <Fact>
    Public Sub RemoteControlONIsRefusedWhileAnInterlockIsPending()
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortA_7_0, 1, 3)
        Dim frm As Form = OpenRemoteControlInRemoteMode()
        mod_USIDecoder.DecodeUSIString("#1304" & "FFFFFFFF" & "FFFFFFDF" & "###")
        Dim lb As ListBox = Find(Of ListBox)(frm, "lb_RemoteControl_InterlockList")
        RunProgramUntil(Function() lb.Items.Count = 1, "the interlock was not listed")
        Assert.StartsWith("Interlock005USI01Module03", lb.Items(0).ToString())

        Dim lstCaptions As List(Of String) = Answering(DialogResult.Yes, Sub() Press(frm, "btn_RemoteControlPSU_ON"))

        Assert.Contains("Pending interlocks", lstCaptions)
        Assert.Empty(ModuleCommands())
    End Sub

    ' ON answered with No sends nothing.
    <Fact>
    Public Sub RemoteControlONIsNotSentOnNo()
        Dim frm As Form = OpenRemoteControlInRemoteMode()

        Answering(DialogResult.No, Sub() Press(frm, "btn_RemoteControlPSU_ON"))

        Assert.Empty(ModuleCommands())
    End Sub

    ' Without the USB connection the next tick blanks the status and disables the commands.
    <Fact>
    Public Sub RemoteControlBlanksWhenTheUSBConnectionIsClosed()
        Dim frm As Form = OpenRemoteControlInRemoteMode()
        Dim lbl As Label = Find(Of Label)(frm, "lbl_RemoteControlRemoteLocalPSUStatus")
        Assert.Equal("Remote operation", lbl.Text)

        mod_Variables.ProjectWideVariables.bFT_DeviceOpen = False
        Try
            RunProgramUntil(Function() lbl.Text = "- - -", "the labels were not cleared")
            Assert.Equal("- - -", lbl.Text)
            Assert.False(Find(Of Button)(frm, "btn_RemoteControlPSU_ON").Enabled)
        Finally
            mod_Variables.ProjectWideVariables.bFT_DeviceOpen = True
        End Try
    End Sub

    ' The unit box takes one of A, V, T, C, G; anything else is replaced by the unit of the PSU data tab.
    <Fact>
    Public Sub RemoteControlUnitOtherThanAVTCGIsReplacedByThePSUDataUnit()
        Dim frm As Form = OpenMFUForm(enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2)
        Dim uc As Control = UserControlOnItsTab(frm, "UserControl_MFURemoteControl")
        Find(Of ComboBox)(Find(Of Control)(frm, "UserControl_MFUPSUData"), "cbo_SetValue_PhysicalQuantity_C").SelectedItem = "Magnetfield in T"
        Dim tbo As TextBox = Find(Of TextBox)(uc, "tbo_SetValue_PhysicalQuantity_C")
        tbo.Text = "X"

        Answering(DialogResult.OK, Sub() LeaveBox(tbo))

        Assert.Equal("T", tbo.Text)
    End Sub
#End Region

#Region "Convenient DAC setting"
    ''' <summary>
    ''' Opens the MFU form (with a TFT 7.1 at USI 4, module 1) and its "Convenient DAC setting" window the user's way,
    ''' the DAC offsets (sOffset) and gains (1) entered on the MFU first.
    ''' </summary>
    Private Function OpenConvenientDACSetting(ByVal sType As String, ByRef frmMFU As Form, Optional ByVal sOffset As String = "0,0000") As Form
        frmMFU = OpenMFUForm(sType)
        OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_TFT_7_1, 4, 1)
        For i As Integer = 1 To 4
            Find(Of TextBox)(frmMFU, "tbo_DACOffset_" & i).Text = sOffset
            Find(Of TextBox)(frmMFU, "tbo_DACGain_" & i).Text = "1,0000"
        Next
        Press(frmMFU, "btn_ConvenientDACSetting")
        Dim frmDAC As Form = Application.OpenForms("frm_ConvenientDACSetting")
        Assert.NotNull(frmDAC)
        lstOpenedForms.Add(frmDAC)
        Application.DoEvents()
        lstRequests.Clear()
        Return frmDAC
    End Function

    ' While the window is open the MFU's DAC boxes are locked; a step of DAC 1's offset (+0.1 V) lands in the MFU's box
    ' and is sent at once: the DAC multiplexers (FSP110) from the MFU and offsets and gains from the TFT at its own slot
    ' (FSP065, DAC4 first, 0.1 V as 6 hex digits of 11 V / 2^23). Closing the window unlocks the boxes.
    <Theory>
    <InlineData("cPCAModuleType_MFU_SE_7_6")>
    Public Sub ConvenientDACSettingSendsEachStepThroughTheMFUAndTheTFT(ByVal sType As String)
        Dim frmMFU As Form = Nothing
        Dim frmDAC As Form = OpenConvenientDACSetting(sType, frmMFU)
        Assert.False(Find(Of TextBox)(frmMFU, "tbo_DACOffset_1").Enabled)

        Find(Of Button)(frmDAC, "btn_FirstDecimalPlaceUp_OffsetDAC1").PerformClick()

        Assert.Equal("0,1000", Find(Of TextBox)(frmMFU, "tbo_DACOffset_1").Text)
        Request("WR", "FSP110_DACxSourceSelectionMultiplexer")
        Dim r = Request("WR", "FSP065_DACGain_Offset")
        Assert.Equal(4, r.iUSINr)
        Assert.Equal(1, r.iModuleNr)
        Assert.Equal(String.Concat(Enumerable.Repeat("400000000000", 3)) & "4000000129E4", r.sOptFSPData)

        frmDAC.Close()
        Application.DoEvents()
        Assert.True(Find(Of TextBox)(frmMFU, "tbo_DACOffset_1").Enabled)
        Assert.Equal("0,1000", Find(Of TextBox)(frmMFU, "tbo_DACOffset_1").Text)
    End Sub
#End Region

#Region "Convenient DAC setting: rules and error paths"
    ' With "auto adopt changes" unticked, closing the window puts the values back that it was opened with.
    <Fact>
    Public Sub ConvenientDACSettingWithoutAutoAdoptRestoresTheOriginalValues()
        Dim frmMFU As Form = Nothing
        Dim frmDAC As Form = OpenConvenientDACSetting("cPCAModuleType_MFU_SE_7_6", frmMFU)
        Find(Of Button)(frmDAC, "btn_UnitPositionUp_OffsetDAC2").PerformClick()
        Assert.Equal("1,0000", Find(Of TextBox)(frmMFU, "tbo_DACOffset_2").Text)
        Find(Of CheckBox)(frmDAC, "chk_AutoAdoptChanges").Checked = False

        frmDAC.Close()
        Application.DoEvents()

        Assert.Equal("0,0000", Find(Of TextBox)(frmMFU, "tbo_DACOffset_2").Text)
    End Sub

    ' The offset goes no higher than 10 V: 9.9999 steps to 10.0000, and the next step is ignored.
    <Fact>
    Public Sub ConvenientDACSettingOffsetStopsAt10V()
        Dim frmMFU As Form = Nothing
        Dim frmDAC As Form = OpenConvenientDACSetting("cPCAModuleType_MFU_LWL_7_0", frmMFU, "9,9999")

        Find(Of Button)(frmDAC, "btn_FourthDecimalPlaceUp_OffsetDAC3").PerformClick()
        Assert.Equal("10,0000", Find(Of TextBox)(frmMFU, "tbo_DACOffset_3").Text)
        Find(Of Button)(frmDAC, "btn_FourthDecimalPlaceUp_OffsetDAC3").PerformClick()
        Assert.Equal("10,0000", Find(Of TextBox)(frmMFU, "tbo_DACOffset_3").Text)
    End Sub

    ' An offset smaller than the step crosses zero: 0.005 V stepped down by 0.01 V is -0.005 V.
    <Fact>
    Public Sub ConvenientDACSettingOffsetStepCrossesZero()
        Dim frmMFU As Form = Nothing
        Dim frmDAC As Form = OpenConvenientDACSetting("cPCAModuleType_MFU_SE_7_6", frmMFU, "0,0050")

        Find(Of Button)(frmDAC, "btn_SecondDecimalPlaceDown_OffsetDAC1").PerformClick()

        Assert.Equal("-0,0050", Find(Of TextBox)(frmMFU, "tbo_DACOffset_1").Text)
    End Sub
#End Region

End Class
