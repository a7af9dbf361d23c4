Imports Power_Config_Advanced
Imports Power_Config_Advanced.mod_Constants

' The data logger channel names of the module forms: each form fills its data logger channel list with names, its
' DataLogger_RecordData chooses the reads by those names and its decoder puts the reply's value into the channel by
' the same names. A channel is chosen on the form's uc_DataLogger as the user does, the data logger asks for data,
' the read that reaches the send buffer is answered through the program's decoder, and the value is checked in the
' data logger's channel.
Partial Public Class MFUFamilyTests

#Region "Data logger channel names helpers"
    ''' <summary> The user chooses sChannel on data logger channel iChannel of the form, and the data logger asks the
    ''' forms for data once while it captures. </summary>
    Private Shared Sub ChooseAndFetch(ByVal frm As Form, ByVal iChannel As Integer, ByVal sChannel As String)
        Dim uc As uc_DataLogger = Find(Of uc_DataLogger)(frm, "UserControl_DataLogger")
        OnItsTab(Find(Of ACU_Controls.MuxControl)(uc, "mxctrl_DataLogger" & iChannel.ToString("00"))).psMuxSelectedItem = sChannel
        Assert.Equal(sChannel, mod_Variables.FriendGlobal_strctDataLogger(iChannel).sDLCurrentChannelName)
        mod_Variables.ProjectWideVariables.bDataLoggerCapturesData = True
        Try
            mod_Events.mod_Event_Induce_frm_xxx_ToFetchDataFor_frmDataLogger(Nothing, EventArgs.Empty)
        Finally
            mod_Variables.ProjectWideVariables.bDataLoggerCapturesData = False
        End Try
    End Sub
#End Region

#Region "Data logger channel names"
    ' A supply channel makes the data logger's request read the supplies (FSP050), and the supply's value in the
    ' reply lands in the channel: 0x0F5C steps of 1,25 V / 2^12 are 1,20 V, 0x2000 steps are 2,50 V.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2", "+1,2V supply", 28, "0F5C", "1,20")>
    <InlineData("cPCAModuleType_MFU_SE_7_1", "+2,5V Supply ", 24, "2000", "2,50")>
    Public Sub SupplyChannelIsReadAndFilled(ByVal sType As String, ByVal sChannel As String, ByVal iAt As Integer, ByVal sSteps As String, ByVal sVolt As String)
        Dim frm As Form = OpenMFUForm(sType)
        ChooseAndFetch(frm, 3, sChannel)
        Request("RD", "FSP050_SupplyMonitoring")

        HandReply(&H32, (New String("0"c, iAt) & sSteps).PadRight(32, "0"c))
        Assert.Equal(sVolt, mod_Variables.FriendGlobal_strctDataLogger(3).dDLCurrentChannelValue.ToString("0.00"))
        Assert.Equal("V", mod_Variables.FriendGlobal_strctDataLogger(3).sDLChannelUnit)
    End Sub

    ' The environment temperature in the temperatures' reply (FSP053), 0x19, lands in its channel as 25 °C.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2")>
    <InlineData("cPCAModuleType_MFU_SE_7_6")>
    Public Sub TemperatureChannelIsReadAndFilled(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)
        ChooseAndFetch(frm, 8, "Temperature environment")
        Request("RD", "FSP053_ModuleTemperatures")

        HandReply(&H35, "00" & "19" & "2A" & "30")
        Assert.Equal(25.0, mod_Variables.FriendGlobal_strctDataLogger(8).dDLCurrentChannelValue)
        Assert.Equal("°C", mod_Variables.FriendGlobal_strctDataLogger(8).sDLChannelUnit)
    End Sub

    ' "Controller1 ActualValue " (with its trailing space, as the list names it) gets controller 1's actual value:
    ' the reply to FSP072, 0x0BA2E8 as the upper 24 of 32 bits of 11 V / 2^31 steps, is 1,000 V.
    <Theory>
    <InlineData("cPCAModuleType_MFU_7_2")>
    <InlineData("cPCAModuleType_MFU_SE_7_6")>
    Public Sub ControllerActualValueChannelIsFilled(ByVal sType As String)
        Dim frm As Form = OpenMFUForm(sType)
        ChooseAndFetch(frm, 11, "Controller1 ActualValue ")

        HandReply(&H48, "0BA2E8")
        Assert.Equal("1,000", mod_Variables.FriendGlobal_strctDataLogger(11).dDLCurrentChannelValue.ToString("0.000"))
        Assert.Equal("V", mod_Variables.FriendGlobal_strctDataLogger(11).sDLChannelUnit)
    End Sub

    ' "Controller1 ActualValue " names a controller, so the data logger's request reads controller 1's actual value
    ' (FSP072), not the module's actual values A and B (FSP020/FSP021).
    <Theory>
    <InlineData("cPCAModuleType_MFU_SE_7_4")>
    <InlineData("cPCAModuleType_MFU_7_2")>
    Public Sub ControllerActualValueChannelReadsTheController(ByVal sType As String)
        ChooseAndFetch(OpenMFUForm(sType), 11, "Controller1 ActualValue ")

        Request("RD", "FSP072_Controller1_ActualValue")
        Assert.DoesNotContain(lstRequests, Function(r) r.sFSPNr = "FSP020_ActualValue_A")
    End Sub

    ' The NC test facility (USI 5, module 5) reads its supplies for a supply channel and fills the channel.
    <Fact>
    Public Sub NCTestFacilitySupplyChannelIsReadAndFilled()
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_NC_TestFacility_7_1, 5, 5)
        ChooseAndFetch(frm, 2, "+1,2V supply")
        Request("RD", "FSP050_SupplyMonitoring")

        HandReplyOf(5, 5, &H32, New String("0"c, 28) & "0F5C")
        Assert.Equal("1,20", mod_Variables.FriendGlobal_strctDataLogger(2).dDLCurrentChannelValue.ToString("0.00"))
        Assert.Equal("V", mod_Variables.FriendGlobal_strctDataLogger(2).sDLChannelUnit)
    End Sub

    ' An external temperature sensor channel of the NC test facility reads the sensors (FSP066), not the module
    ' temperatures that the broader "Temperature" names read; an interlock channel reads the potentiometers (FSP051).
    <Theory>
    <InlineData("Temperature ext. sensor 1", "FSP066_ADT7410Temperatures")>
    <InlineData("Interl. CH1 direct value", "FSP051_PotiValues")>
    Public Sub NCTestFacilitySensorAndInterlockChannelsReadTheirRegisters(ByVal sChannel As String, ByVal sFSP As String)
        Dim frm As Form = OpenModuleForm(enum_PCAModuleTypeNumber.cPCAModuleType_NC_TestFacility_7_1, 5, 5)
        ChooseAndFetch(frm, 3, sChannel)

        Request("RD", sFSP)
        Assert.DoesNotContain(lstRequests, Function(r) r.sFSPNr = "FSP053_ModuleTemperatures")
    End Sub
#End Region

End Class
