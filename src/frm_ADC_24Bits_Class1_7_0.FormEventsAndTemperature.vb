Option Explicit On
Option Strict On

Option Infer Off

Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Structures


Namespace Power_Config_Advanced
Partial Friend Class frm_ADC_24Bits_Class1_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    '#######################################################################################################################
    '## Check box "Add module configuration to parameters"
    '#######################################################################################################################

    '  Is pbchk_AddConfigurationToParameters true, then add configuration commands to parameters
    '  - used in this form and also in the TestPage form
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean _
        Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked ' If ischecked add config, otherwise do not add config
        End Get
    End Property

    '#######################################################################################################################
    '## Write configuration for on off button and output limit into ADC module - Event is triggered from MainForm
    '#######################################################################################################################

    '   Scan Value of user interface and convert it into value for uC an write it into the module
    '   - Transform A into units for uC and write it into MOdul FSP030_SetValueA
    Friend Sub SendModuleParameters(bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        '-----------------------------------------------------------------------
        Call SetTemperatureControllerConfiguration()
        ' SetTemperatureControllerConfiguration already queues the interlock masks at its end, so
        ' this call queues them a second time. bSendParametersToFlash is not read here.
        Call WriteFSP011_InterlockMasksConfiguration()
    End Sub


    '#######################################################################################################################
    '## Init form
    '#######################################################################################################################

    'Load form, intiate connection, (command of #MainForm)
    'Read show Infos and values (command of #MainForm)
    'Write values into modul (by button)
    'Disconnect form (command of #MainForm)

    Private Sub LoadThisForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------------------------------------
        If Name.Contains("USI No.:") Then
            ' Get USI No.: and module number: for example "Module No.:1_6 USI No.:0_C"
            '-----------------------------------------------------------------------
            strctModulePosition.iUSINr = Convert.ToInt32(Name.Substring(Name.IndexOf("USI No.:") + "USI No.:".Length, 2)) ' USI No.: 00
            ' Exactly two characters after each marker are parsed as a decimal integer.
            ' Convert.ToInt32 throws a FormatException if either pair is not numeric.
            strctModulePosition.iModuleNr = Convert.ToInt32(Name.Substring(Name.IndexOf("Module No.:") + "Module No.:".Length, 2)) ' Module No.: 1_8
        Else
            ' unable to define position parameters
            '-----------------------------------------------------------------------
            Call ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ADC24BitClass1]", ShowMessage.ShowMsgImage.Critical)
        End If

        '-----------------------------------------------------------------------
        Me.Text = Me.Name

        ' chk_TemperaturesLiveView is not in the Handles list of this handler, so this direct call
        ' is what gives it its initial colour and text. The sender must be a CheckBox because the
        ' handler casts it.
        Call chk_LiveView_CheckedChanged(chk_TemperaturesLiveView, Nothing)
        Call chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)

        'Set checkbox "Add configuration to parameters"
        chk_AddConfigurationToParameters.Checked = True

        '24.05.2017
        UserControl_ADCCalibration.piParentUSINr = strctModulePosition.iUSINr
        ' The calibration control gets the module position and parameter names during Load. Its
        ' own Shown routine is called only later from FormShownForTheFirstTime, after all of these
        ' are set.
        UserControl_ADCCalibration.piParentModuleNr = strctModulePosition.iModuleNr
        'ADC24BITS_Class1
        UserControl_ADCCalibration.psFSPxxx_FSPImageStatus = "FSP044_FSP_Image_Status"
        UserControl_ADCCalibration.psFSPxxx_FSPImageGenerator = "FSP043_FSP_Image_Generator"
        UserControl_ADCCalibration.psFSPxxx_ADCConfiguration = "FSP060_ADC_Configuration"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationGAIN = "FSP061_ADCCalibrationGAIN"
        UserControl_ADCCalibration.psFSPxxx_ADCCalibrationOFFSET = "FSP062_ADCCalibrationOFFSET"
        UserControl_ADCCalibration.psFSPxxx_ADCFAVResult = "FSP063_ADCFAVResult"
        ' Manual calibration starts switched off each time the form loads.
        UserControl_ADCCalibration.pchk_CalibrateManually = False

        'InitInterlockListControl
        Call InitInterlockListControl()

        Call InitPIController()

        Call AddHandlers()
        ' The timer is enabled last, so its ticks start only after the position is decoded and the
        ' controls and handlers are set up.
        Timer100ms.Enabled = True
    End Sub 'Form_Load

    Private Sub AddHandlers()
        '-----------------------------------------------------------------------
        Call mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Called only on a real user close, mirroring AddHandlers in Load with the same _handler.
    ''' </summary>
    Private Sub RemoveHandlers()
        '-----------------------------------------------------------------------
        Call mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub evt_UserControl_ADCCalibration_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_ADCCalibration.evt_WriteIntoUSBSendBuffer
        ' Requests from the calibration control are passed on unchanged to the shared send buffer.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub


    '#######################################################################################################################
    '## Form completely loaded
    '#######################################################################################################################

    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        '-----------------------------------------------------------------------
        Call UserControl_ADCCalibration.uc_ADCCalibration_Shown()

        ' tbo_SetValue_A_Leave checks this flag, so the set value is not validated until the form
        ' has been shown once.
        bFormCompletelyLoaded = True
    End Sub

    '#######################################################################################################################
    '## Close Window
    '#######################################################################################################################

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '       In this event you get the reason for the close, and you can choose to ignore.
        '       This forces us to ignore any close command except after the application is
        '       is issued by the parent.
        '-----------------------------------------------------------------------

        Select Case e.CloseReason
            ' No branch in this Select sets e.Cancel, except the user close without the flag.
            ' Application exit, Task Manager and Windows shutdown therefore all close the form.
            Case CloseReason.ApplicationExitCall
                ' in this case we really want to close the form at shut down
                '-----------------------------------------------------------------------
            Case CloseReason.TaskManagerClosing
                ' ignore requests to shut down from the OS
                '-----------------------------------------------------------------------
            Case CloseReason.UserClosing
                ' user method of closing, we want to minimize this form
                '-----------------------------------------------------------------------
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    ' minimize form
                    '-----------------------------------------------------------------------
                    e.Cancel = True ' ignore this close request
                    ' The form is only hidden as minimized. The instance, its timer and its common
                    ' handlers stay alive, and a later real close still finds the handlers to
                    ' remove.
                    Me.WindowState = FormWindowState.Minimized ' minimize form

                Else
                    ' set tool strip menu item enabled state to false
                    '-----------------------------------------------------------------------
                    Call RemoveHandlers()
                End If

                ' The flag is reset after every user close, so each real close needs the flag set
                ' again. Without that, the next close only minimizes.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown
                ' ignore requests to shut down from Windows
                '-----------------------------------------------------------------------

        End Select
    End Sub

    ''' <summary>
    ''' The prefix is the module name, a space, then USI and module numbers in hex without padding.
    ''' For example, name "PS", USI 1 and module 10 give "PS 1A".
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        '-----------------------------------------------------------------------
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Besides recolouring the box, this marks the module's item in the main form. That way the
    ''' main form shows whether this module's configuration is added to the parameters.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        '-----------------------------------------------------------------------
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ADCII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ADCII configuration to parameters"
        End If

        'Change the color of frm_Main to indicate that this form will be configured 
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub


    ''' <summary>
    ''' Shared by both live view check boxes. A sender that is not a CheckBox throws an
    ''' InvalidCastException in the cast below.
    ''' </summary>
    Private Sub chk_LiveView_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        '-----------------------------------------------------------------------
        Dim chkLiveView As CheckBox = CType(sender, CheckBox)

        If chkLiveView.Checked Then
            chkLiveView.BackColor = cColorLightGreen
            chkLiveView.Text = "Live View Enabled"
        Else
            chkLiveView.BackColor = cColorLightCoral
            chkLiveView.Text = "Live View Disabled"
        End If
    End Sub

#Region " TEMP "

    Private Sub InitPIController()
        '-----------------------------------------------------------------------
        PiControllerControl.psControlName = "PI controller"
        PiControllerControl.pbchk_ExpertMode_Visible = False
        ' The static value output comparator is disabled by default when the controller control is
        ' set up.
        PiControllerControl.pbStaticValueOutComparatorEnable = False
        Me.PiControllerControl.BorderStyle = BorderStyle.None
        PiControllerControl.Invalidate()
    End Sub

    '   SetTemperatureControllerConfiguration 
    Private Sub SetTemperatureControllerConfiguration() Handles btn_SetConfiguration.Click
        '-----------------------------------------------------------------------

        'Write to Underlying Modul
        '-----------------------------------------------------------------------

        'Limits and PI setting
        '-----------------------------------------------------------------------
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", PiControllerControl.f_sPI_ControllerUoLimits())
        ' The controller limits, PI settings and I-part comparator thresholds are queued in this
        ' order, followed by the set value.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", PiControllerControl.f_sPI_ControllerSettings())
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl.f_sI_DisableComparatorThresholds())


        'SetValueA
        '-----------------------------------------------------------------------
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(CDbl(Me.tbo_SetValue_A.Text) / 23.181818181818183, 6, 11, -11, 32, 5.122274161577754E-09))

        ' The interlock masks are queued after the set value, so the module receives them last in
        ' this sequence.
        Call WriteFSP011_InterlockMasksConfiguration()
    End Sub

    ''' <summary>
    ''' This only queues read requests. The replies are handled outside this routine.
    ''' </summary>
    Private Sub ReadBackModuleConfiguration(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadConfig.Click
        '-----------------------------------------------------------------------
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", "")

        'CalibrationGain
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_ADCCalibrationGAIN", "")
        'CalibrationOffset
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_ADCCalibrationOFFSET", "")

        'ADC Filter
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_AverageDetermination", "")


        'ControlPILimits
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", "")
        'ControlPI-Factors
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_PI_Settings", "")

        'Comparator Control
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP095_ComparatorControl", "")
        Call mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_Comparator_HystersisValue", "")

    End Sub


    ''' <summary>
    ''' sTextBoxName drops the first four characters of the control name. For example,
    ''' "tbo_SetValue_A" gives "SetValue_A", which appears in the validation message.
    ''' </summary>
    Private Sub tbo_SetValue_A_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_SetValue_A.Leave
        '-----------------------------------------------------------------------
        Dim sTextBoxName As String = Microsoft.VisualBasic.Right(tbo_SetValue_A.Name, Len(tbo_SetValue_A.Name) - 4)

        If bFormCompletelyLoaded = True Then
            ' The text is replaced by the helper's result, with 60 and 0 passed as limits and
            ' "0.0" as the format.
            tbo_SetValue_A.Text = mod_Strings_CheckAndFormatValue(tbo_SetValue_A.Text, 60, 0, "The " & sTextBoxName & " must not", "C°", "0.0", sTextBoxName, False)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same conversion as SetTemperatureControllerConfiguration, so both must change
    ''' together. For example, 30 divided by 23.181818181818183 gives about 1.294 before the hex
    ''' conversion. CDbl throws on empty or non-numeric text.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click(sender As Object, e As System.EventArgs) Handles btn_SendSetValueA.Click
        '-----------------------------------------------------------------------
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(CDbl(Me.tbo_SetValue_A.Text) / 23.181818181818183, 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    '   Generate GraphTemp for Temp values
    Private Sub Generate_GraphTemp()
        '-----------------------------------------------------------------------

        list_Temp.Clear()
        ' All four lists are emptied before the rebuild, so repeated calls do not append to old
        ' data.
        list_ControllerP.Clear()
        list_ControllerI.Clear()
        list_ControllerPI.Clear()

        ' CreateGraphTemp adds four new curves on every call. Without this Clear the curves would
        ' pile up.
        ZGC_Temp.GraphPane.CurveList.Clear()

        Dim l_Controller As Integer ' helping counters

        'generate temp curve list
        For l_Controller = 1 To CInt(lTemperatureControllerValuesMax)
            ' Entries with a temperature of exactly 0 are skipped, together with their controller
            ' values. X is the array index, so a skipped entry leaves a jump in X rather than a
            ' zero point. Index 0 is never plotted.
            If strctTemperatureControllerValues(l_Controller).dTemperatur <> 0 Then
                list_Temp.Add(CDbl(l_Controller), strctTemperatureControllerValues(l_Controller).dTemperatur)
                list_ControllerP.Add(CDbl(l_Controller), strctTemperatureControllerValues(l_Controller).dControllerP)
                list_ControllerI.Add(CDbl(l_Controller), strctTemperatureControllerValues(l_Controller).dControllerI)
                list_ControllerPI.Add(CDbl(l_Controller), strctTemperatureControllerValues(l_Controller).dControllerPI)
            End If
        Next

        CreateGraphTemp(ZGC_Temp)

        ZGC_Temp.Invalidate()
    End Sub

    Private Sub CreateGraphTemp(ByVal zgc_Temp As ZedGraph.ZedGraphControl)
        '-----------------------------------------------------------------------

        Dim myPane As ZedGraph.GraphPane = zgc_Temp.GraphPane
        myPane.Title.Text = "Temperature values"
        myPane.XAxis.Title.Text = "Time"
        myPane.YAxis.Title.Text = "Temperature"
        myPane.Y2Axis.Title.Text = "Controller values"

        Dim myCurve1 As ZedGraph.LineItem = myPane.AddCurve("Temperature Value", list_Temp, Color.Blue, ZedGraph.SymbolType.None)
        Dim myCurve2 As ZedGraph.LineItem = myPane.AddCurve("Controller P Out", list_ControllerP, Color.Purple, ZedGraph.SymbolType.None)
        Dim myCurve3 As ZedGraph.LineItem = myPane.AddCurve("Controller I Out", list_ControllerI, Color.Red, ZedGraph.SymbolType.None)
        Dim myCurve4 As ZedGraph.LineItem = myPane.AddCurve("Controller PI Out", list_ControllerPI, Color.GreenYellow, ZedGraph.SymbolType.None)

        myPane.Chart.Fill = New ZedGraph.Fill(Color.White)


        myCurve2.IsY2Axis = True
        myCurve3.IsY2Axis = True
        myCurve4.IsY2Axis = True


        '-----------------------------------------------------------------------
        myPane.XAxis.Scale.Min = 0

        ' MajorGrid X Axis
        myPane.XAxis.MajorGrid.IsVisible = True
        myPane.XAxis.MajorGrid.Color = Color.White


        ' MajorGrid YAxis
        '-----------------------------------------------------------------------
        myPane.YAxis.MajorGrid.IsZeroLine = True
        myPane.YAxis.MajorGrid.IsVisible = True
        myPane.YAxis.MajorGrid.Color = Color.White

        myPane.YAxis.Scale.MinAuto = True
        myPane.YAxis.Scale.MaxAuto = True


        ' Show the y2 axis
        '-----------------------------------------------------------------------
        myPane.Y2Axis.IsVisible = True

        ' Make the Y2 axis scale red
        '-----------------------------------------------------------------------
        myPane.Y2Axis.Scale.FontSpec.FontColor = Color.Red
        myPane.Y2Axis.Title.FontSpec.FontColor = Color.Red
        ' turn off the opposite tics so the Y2 tics don't show up on the Y axis
        myPane.Y2Axis.MajorTic.IsOpposite = False
        myPane.Y2Axis.MinorTic.IsOpposite = False
        myPane.Y2Axis.MajorGrid.IsVisible = True

        'align the yaxis and y2 axis scales such that they both line up
        myPane.Y2Axis.Scale.Align = ZedGraph.AlignP.Inside

        ' add limits to the y2 axis.
        '-----------------------------------------------------------------------
        myPane.Y2Axis.Scale.Max = 12
        ' These fixed limits turn off Y2 auto-scaling. Controller values outside -12 to 12 fall
        ' outside the visible range until the user zooms or pans.
        myPane.Y2Axis.Scale.Min = -12

        ' Enables the users to right click and zoom in and out.
        '-----------------------------------------------------------------------
        zgc_Temp.IsShowHScrollBar = True
        zgc_Temp.IsShowVScrollBar = True
        zgc_Temp.IsAutoScrollRange = True

        ' Enables the user to drag the graph.
        '-----------------------------------------------------------------------
        zgc_Temp.IsEnableHPan = True
        zgc_Temp.IsEnableHZoom = True

        ' Enables the user to drag the graph.
        '-----------------------------------------------------------------------
        zgc_Temp.IsEnableVPan = True
        zgc_Temp.IsEnableVZoom = True


        ' Recalculates the auto-scaled axes from the new curve data. It must run after the curves
        ' are added, and the caller's Invalidate then repaints.
        zgc_Temp.AxisChange()

    End Sub

#End Region

End Class
End Namespace
