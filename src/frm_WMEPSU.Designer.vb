Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_WMEPSU
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlp_Values = New System.Windows.Forms.TableLayoutPanel()
        Me.tbo_ModuleName = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_ModuleName = New System.Windows.Forms.Label()
        Me.tbo_CurrentScale = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_CurrentScale = New System.Windows.Forms.Label()
        Me.tbo_VoltageScale = New System.Windows.Forms.TextBox()
        Me.lbl_Caption_tbo_VoltageScale = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Master_Sensor_1 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Temperatur_Master_Sensor_1 = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Master_Sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Temperatur_Master_Sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Slave_1_Sensor_1 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_1 = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Slave_1_Sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Slave_2_Sensor_1 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_1 = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Slave_2_Sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Slave_3_Sensor_1 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_1 = New System.Windows.Forms.Label()
        Me.lbl_Temperatur_Slave_3_Sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_I_AV1F_0_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_I_AV1F_0_Value = New System.Windows.Forms.Label()
        Me.lbl_I_AV1F_1_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_I_AV1F_1_Value = New System.Windows.Forms.Label()
        Me.lbl_I_AV1F_2_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_I_AV1F_2_Value = New System.Windows.Forms.Label()
        Me.lbl_I_AV1F_3_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_I_AV1F_3_Value = New System.Windows.Forms.Label()
        Me.lbl_I_AV2F_0_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_I_AV2F_0_Value = New System.Windows.Forms.Label()
        Me.lbl_I_AV2F_1_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_I_AV2F_1_Value = New System.Windows.Forms.Label()
        Me.lbl_I_AV2F_2_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_I_AV2F_2_Value = New System.Windows.Forms.Label()
        Me.lbl_I_AV2F_3_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_I_AV2F_3_Value = New System.Windows.Forms.Label()
        Me.lbl_VDCAV_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_VDCAV_Value = New System.Windows.Forms.Label()
        Me.lbl_VOAV_Value = New System.Windows.Forms.Label()
        Me.lbl_Caption_lbl_VOAV_Value = New System.Windows.Forms.Label()
        Me.InterlocklistControl = New ACU_Controls.InterlocklistControl()
        Me.chk_AddConfigurationToParameters = New System.Windows.Forms.CheckBox()
        Me.chk_EnvironmentLiveView = New System.Windows.Forms.CheckBox()
        Me.TimerXXXms = New System.Windows.Forms.Timer(Me.components)
        Me.tlp_Values.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp_Values
        '
        Me.tlp_Values.AutoScroll = True
        Me.tlp_Values.ColumnCount = 2
        Me.tlp_Values.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp_Values.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_ModuleName, 0, 0)
        Me.tlp_Values.Controls.Add(Me.tbo_ModuleName, 1, 0)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_CurrentScale, 0, 1)
        Me.tlp_Values.Controls.Add(Me.tbo_CurrentScale, 1, 1)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_tbo_VoltageScale, 0, 2)
        Me.tlp_Values.Controls.Add(Me.tbo_VoltageScale, 1, 2)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Temperatur_Master_Sensor_1, 0, 3)
        Me.tlp_Values.Controls.Add(Me.lbl_Temperatur_Master_Sensor_1, 1, 3)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Temperatur_Master_Sensor_2, 0, 4)
        Me.tlp_Values.Controls.Add(Me.lbl_Temperatur_Master_Sensor_2, 1, 4)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_1, 0, 5)
        Me.tlp_Values.Controls.Add(Me.lbl_Temperatur_Slave_1_Sensor_1, 1, 5)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_2, 0, 6)
        Me.tlp_Values.Controls.Add(Me.lbl_Temperatur_Slave_1_Sensor_2, 1, 6)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_1, 0, 7)
        Me.tlp_Values.Controls.Add(Me.lbl_Temperatur_Slave_2_Sensor_1, 1, 7)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_2, 0, 8)
        Me.tlp_Values.Controls.Add(Me.lbl_Temperatur_Slave_2_Sensor_2, 1, 8)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_1, 0, 9)
        Me.tlp_Values.Controls.Add(Me.lbl_Temperatur_Slave_3_Sensor_1, 1, 9)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_2, 0, 10)
        Me.tlp_Values.Controls.Add(Me.lbl_Temperatur_Slave_3_Sensor_2, 1, 10)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_I_AV1F_0_Value, 0, 11)
        Me.tlp_Values.Controls.Add(Me.lbl_I_AV1F_0_Value, 1, 11)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_I_AV1F_1_Value, 0, 12)
        Me.tlp_Values.Controls.Add(Me.lbl_I_AV1F_1_Value, 1, 12)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_I_AV1F_2_Value, 0, 13)
        Me.tlp_Values.Controls.Add(Me.lbl_I_AV1F_2_Value, 1, 13)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_I_AV1F_3_Value, 0, 14)
        Me.tlp_Values.Controls.Add(Me.lbl_I_AV1F_3_Value, 1, 14)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_I_AV2F_0_Value, 0, 15)
        Me.tlp_Values.Controls.Add(Me.lbl_I_AV2F_0_Value, 1, 15)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_I_AV2F_1_Value, 0, 16)
        Me.tlp_Values.Controls.Add(Me.lbl_I_AV2F_1_Value, 1, 16)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_I_AV2F_2_Value, 0, 17)
        Me.tlp_Values.Controls.Add(Me.lbl_I_AV2F_2_Value, 1, 17)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_I_AV2F_3_Value, 0, 18)
        Me.tlp_Values.Controls.Add(Me.lbl_I_AV2F_3_Value, 1, 18)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_VDCAV_Value, 0, 19)
        Me.tlp_Values.Controls.Add(Me.lbl_VDCAV_Value, 1, 19)
        Me.tlp_Values.Controls.Add(Me.lbl_Caption_lbl_VOAV_Value, 0, 20)
        Me.tlp_Values.Controls.Add(Me.lbl_VOAV_Value, 1, 20)
        Me.tlp_Values.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp_Values.Name = "tlp_Values"
        Me.tlp_Values.RowCount = 21
        '
        'lbl_Caption_tbo_ModuleName
        '
        Me.lbl_Caption_tbo_ModuleName.AutoSize = True
        Me.lbl_Caption_tbo_ModuleName.Name = "lbl_Caption_tbo_ModuleName"
        Me.lbl_Caption_tbo_ModuleName.Text = "Module name"
        '
        'tbo_ModuleName
        '
        Me.tbo_ModuleName.Width = 150
        Me.tbo_ModuleName.Name = "tbo_ModuleName"
        '
        'lbl_Caption_tbo_CurrentScale
        '
        Me.lbl_Caption_tbo_CurrentScale.AutoSize = True
        Me.lbl_Caption_tbo_CurrentScale.Name = "lbl_Caption_tbo_CurrentScale"
        Me.lbl_Caption_tbo_CurrentScale.Text = "Current scale (value at 10 V) [A]"
        '
        'tbo_CurrentScale
        '
        Me.tbo_CurrentScale.Width = 150
        Me.tbo_CurrentScale.Name = "tbo_CurrentScale"
        '
        'lbl_Caption_tbo_VoltageScale
        '
        Me.lbl_Caption_tbo_VoltageScale.AutoSize = True
        Me.lbl_Caption_tbo_VoltageScale.Name = "lbl_Caption_tbo_VoltageScale"
        Me.lbl_Caption_tbo_VoltageScale.Text = "Voltage scale (value at 10 V) [V]"
        '
        'tbo_VoltageScale
        '
        Me.tbo_VoltageScale.Width = 150
        Me.tbo_VoltageScale.Name = "tbo_VoltageScale"
        '
        'lbl_Caption_lbl_Temperatur_Master_Sensor_1
        '
        Me.lbl_Caption_lbl_Temperatur_Master_Sensor_1.AutoSize = True
        Me.lbl_Caption_lbl_Temperatur_Master_Sensor_1.Name = "lbl_Caption_lbl_Temperatur_Master_Sensor_1"
        Me.lbl_Caption_lbl_Temperatur_Master_Sensor_1.Text = "Temperature Master sensor 1"
        '
        'lbl_Temperatur_Master_Sensor_1
        '
        Me.lbl_Temperatur_Master_Sensor_1.AutoSize = True
        Me.lbl_Temperatur_Master_Sensor_1.Name = "lbl_Temperatur_Master_Sensor_1"
        '
        'lbl_Caption_lbl_Temperatur_Master_Sensor_2
        '
        Me.lbl_Caption_lbl_Temperatur_Master_Sensor_2.AutoSize = True
        Me.lbl_Caption_lbl_Temperatur_Master_Sensor_2.Name = "lbl_Caption_lbl_Temperatur_Master_Sensor_2"
        Me.lbl_Caption_lbl_Temperatur_Master_Sensor_2.Text = "Temperature Master sensor 2"
        '
        'lbl_Temperatur_Master_Sensor_2
        '
        Me.lbl_Temperatur_Master_Sensor_2.AutoSize = True
        Me.lbl_Temperatur_Master_Sensor_2.Name = "lbl_Temperatur_Master_Sensor_2"
        '
        'lbl_Caption_lbl_Temperatur_Slave_1_Sensor_1
        '
        Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_1.AutoSize = True
        Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_1.Name = "lbl_Caption_lbl_Temperatur_Slave_1_Sensor_1"
        Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_1.Text = "Temperature Slave 1 sensor 1"
        '
        'lbl_Temperatur_Slave_1_Sensor_1
        '
        Me.lbl_Temperatur_Slave_1_Sensor_1.AutoSize = True
        Me.lbl_Temperatur_Slave_1_Sensor_1.Name = "lbl_Temperatur_Slave_1_Sensor_1"
        '
        'lbl_Caption_lbl_Temperatur_Slave_1_Sensor_2
        '
        Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_2.AutoSize = True
        Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_2.Name = "lbl_Caption_lbl_Temperatur_Slave_1_Sensor_2"
        Me.lbl_Caption_lbl_Temperatur_Slave_1_Sensor_2.Text = "Temperature Slave 1 sensor 2"
        '
        'lbl_Temperatur_Slave_1_Sensor_2
        '
        Me.lbl_Temperatur_Slave_1_Sensor_2.AutoSize = True
        Me.lbl_Temperatur_Slave_1_Sensor_2.Name = "lbl_Temperatur_Slave_1_Sensor_2"
        '
        'lbl_Caption_lbl_Temperatur_Slave_2_Sensor_1
        '
        Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_1.AutoSize = True
        Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_1.Name = "lbl_Caption_lbl_Temperatur_Slave_2_Sensor_1"
        Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_1.Text = "Temperature Slave 2 sensor 1"
        '
        'lbl_Temperatur_Slave_2_Sensor_1
        '
        Me.lbl_Temperatur_Slave_2_Sensor_1.AutoSize = True
        Me.lbl_Temperatur_Slave_2_Sensor_1.Name = "lbl_Temperatur_Slave_2_Sensor_1"
        '
        'lbl_Caption_lbl_Temperatur_Slave_2_Sensor_2
        '
        Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_2.AutoSize = True
        Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_2.Name = "lbl_Caption_lbl_Temperatur_Slave_2_Sensor_2"
        Me.lbl_Caption_lbl_Temperatur_Slave_2_Sensor_2.Text = "Temperature Slave 2 sensor 2"
        '
        'lbl_Temperatur_Slave_2_Sensor_2
        '
        Me.lbl_Temperatur_Slave_2_Sensor_2.AutoSize = True
        Me.lbl_Temperatur_Slave_2_Sensor_2.Name = "lbl_Temperatur_Slave_2_Sensor_2"
        '
        'lbl_Caption_lbl_Temperatur_Slave_3_Sensor_1
        '
        Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_1.AutoSize = True
        Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_1.Name = "lbl_Caption_lbl_Temperatur_Slave_3_Sensor_1"
        Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_1.Text = "Temperature Slave 3 sensor 1"
        '
        'lbl_Temperatur_Slave_3_Sensor_1
        '
        Me.lbl_Temperatur_Slave_3_Sensor_1.AutoSize = True
        Me.lbl_Temperatur_Slave_3_Sensor_1.Name = "lbl_Temperatur_Slave_3_Sensor_1"
        '
        'lbl_Caption_lbl_Temperatur_Slave_3_Sensor_2
        '
        Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_2.AutoSize = True
        Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_2.Name = "lbl_Caption_lbl_Temperatur_Slave_3_Sensor_2"
        Me.lbl_Caption_lbl_Temperatur_Slave_3_Sensor_2.Text = "Temperature Slave 3 sensor 2"
        '
        'lbl_Temperatur_Slave_3_Sensor_2
        '
        Me.lbl_Temperatur_Slave_3_Sensor_2.AutoSize = True
        Me.lbl_Temperatur_Slave_3_Sensor_2.Name = "lbl_Temperatur_Slave_3_Sensor_2"
        '
        'lbl_Caption_lbl_I_AV1F_0_Value
        '
        Me.lbl_Caption_lbl_I_AV1F_0_Value.AutoSize = True
        Me.lbl_Caption_lbl_I_AV1F_0_Value.Name = "lbl_Caption_lbl_I_AV1F_0_Value"
        Me.lbl_Caption_lbl_I_AV1F_0_Value.Text = "Current AV1F 0"
        '
        'lbl_I_AV1F_0_Value
        '
        Me.lbl_I_AV1F_0_Value.AutoSize = True
        Me.lbl_I_AV1F_0_Value.Name = "lbl_I_AV1F_0_Value"
        '
        'lbl_Caption_lbl_I_AV1F_1_Value
        '
        Me.lbl_Caption_lbl_I_AV1F_1_Value.AutoSize = True
        Me.lbl_Caption_lbl_I_AV1F_1_Value.Name = "lbl_Caption_lbl_I_AV1F_1_Value"
        Me.lbl_Caption_lbl_I_AV1F_1_Value.Text = "Current AV1F 1"
        '
        'lbl_I_AV1F_1_Value
        '
        Me.lbl_I_AV1F_1_Value.AutoSize = True
        Me.lbl_I_AV1F_1_Value.Name = "lbl_I_AV1F_1_Value"
        '
        'lbl_Caption_lbl_I_AV1F_2_Value
        '
        Me.lbl_Caption_lbl_I_AV1F_2_Value.AutoSize = True
        Me.lbl_Caption_lbl_I_AV1F_2_Value.Name = "lbl_Caption_lbl_I_AV1F_2_Value"
        Me.lbl_Caption_lbl_I_AV1F_2_Value.Text = "Current AV1F 2"
        '
        'lbl_I_AV1F_2_Value
        '
        Me.lbl_I_AV1F_2_Value.AutoSize = True
        Me.lbl_I_AV1F_2_Value.Name = "lbl_I_AV1F_2_Value"
        '
        'lbl_Caption_lbl_I_AV1F_3_Value
        '
        Me.lbl_Caption_lbl_I_AV1F_3_Value.AutoSize = True
        Me.lbl_Caption_lbl_I_AV1F_3_Value.Name = "lbl_Caption_lbl_I_AV1F_3_Value"
        Me.lbl_Caption_lbl_I_AV1F_3_Value.Text = "Current AV1F 3"
        '
        'lbl_I_AV1F_3_Value
        '
        Me.lbl_I_AV1F_3_Value.AutoSize = True
        Me.lbl_I_AV1F_3_Value.Name = "lbl_I_AV1F_3_Value"
        '
        'lbl_Caption_lbl_I_AV2F_0_Value
        '
        Me.lbl_Caption_lbl_I_AV2F_0_Value.AutoSize = True
        Me.lbl_Caption_lbl_I_AV2F_0_Value.Name = "lbl_Caption_lbl_I_AV2F_0_Value"
        Me.lbl_Caption_lbl_I_AV2F_0_Value.Text = "Current AV2F 0"
        '
        'lbl_I_AV2F_0_Value
        '
        Me.lbl_I_AV2F_0_Value.AutoSize = True
        Me.lbl_I_AV2F_0_Value.Name = "lbl_I_AV2F_0_Value"
        '
        'lbl_Caption_lbl_I_AV2F_1_Value
        '
        Me.lbl_Caption_lbl_I_AV2F_1_Value.AutoSize = True
        Me.lbl_Caption_lbl_I_AV2F_1_Value.Name = "lbl_Caption_lbl_I_AV2F_1_Value"
        Me.lbl_Caption_lbl_I_AV2F_1_Value.Text = "Current AV2F 1"
        '
        'lbl_I_AV2F_1_Value
        '
        Me.lbl_I_AV2F_1_Value.AutoSize = True
        Me.lbl_I_AV2F_1_Value.Name = "lbl_I_AV2F_1_Value"
        '
        'lbl_Caption_lbl_I_AV2F_2_Value
        '
        Me.lbl_Caption_lbl_I_AV2F_2_Value.AutoSize = True
        Me.lbl_Caption_lbl_I_AV2F_2_Value.Name = "lbl_Caption_lbl_I_AV2F_2_Value"
        Me.lbl_Caption_lbl_I_AV2F_2_Value.Text = "Current AV2F 2"
        '
        'lbl_I_AV2F_2_Value
        '
        Me.lbl_I_AV2F_2_Value.AutoSize = True
        Me.lbl_I_AV2F_2_Value.Name = "lbl_I_AV2F_2_Value"
        '
        'lbl_Caption_lbl_I_AV2F_3_Value
        '
        Me.lbl_Caption_lbl_I_AV2F_3_Value.AutoSize = True
        Me.lbl_Caption_lbl_I_AV2F_3_Value.Name = "lbl_Caption_lbl_I_AV2F_3_Value"
        Me.lbl_Caption_lbl_I_AV2F_3_Value.Text = "Current AV2F 3"
        '
        'lbl_I_AV2F_3_Value
        '
        Me.lbl_I_AV2F_3_Value.AutoSize = True
        Me.lbl_I_AV2F_3_Value.Name = "lbl_I_AV2F_3_Value"
        '
        'lbl_Caption_lbl_VDCAV_Value
        '
        Me.lbl_Caption_lbl_VDCAV_Value.AutoSize = True
        Me.lbl_Caption_lbl_VDCAV_Value.Name = "lbl_Caption_lbl_VDCAV_Value"
        Me.lbl_Caption_lbl_VDCAV_Value.Text = "DC link voltage"
        '
        'lbl_VDCAV_Value
        '
        Me.lbl_VDCAV_Value.AutoSize = True
        Me.lbl_VDCAV_Value.Name = "lbl_VDCAV_Value"
        '
        'lbl_Caption_lbl_VOAV_Value
        '
        Me.lbl_Caption_lbl_VOAV_Value.AutoSize = True
        Me.lbl_Caption_lbl_VOAV_Value.Name = "lbl_Caption_lbl_VOAV_Value"
        Me.lbl_Caption_lbl_VOAV_Value.Text = "Output voltage"
        '
        'lbl_VOAV_Value
        '
        Me.lbl_VOAV_Value.AutoSize = True
        Me.lbl_VOAV_Value.Name = "lbl_VOAV_Value"
        '
        'InterlocklistControl
        '
        Me.InterlocklistControl.Dock = System.Windows.Forms.DockStyle.Right
        Me.InterlocklistControl.Name = "InterlocklistControl"
        Me.InterlocklistControl.Width = 300
        '
        'chk_AddConfigurationToParameters
        '
        Me.chk_AddConfigurationToParameters.Dock = System.Windows.Forms.DockStyle.Top
        Me.chk_AddConfigurationToParameters.Name = "chk_AddConfigurationToParameters"
        Me.chk_AddConfigurationToParameters.Text = "Add configuration to parameters"
        '
        'chk_EnvironmentLiveView
        '
        Me.chk_EnvironmentLiveView.Dock = System.Windows.Forms.DockStyle.Top
        Me.chk_EnvironmentLiveView.Name = "chk_EnvironmentLiveView"
        Me.chk_EnvironmentLiveView.Text = "Live view"
        '
        'TimerXXXms
        '
        Me.TimerXXXms.Interval = 1000
        '
        'frm_WMEPSU
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(860, 586)
        Me.Controls.Add(Me.tlp_Values)
        Me.Controls.Add(Me.InterlocklistControl)
        Me.Controls.Add(Me.chk_EnvironmentLiveView)
        Me.Controls.Add(Me.chk_AddConfigurationToParameters)
        Me.Name = "frm_WMEPSU"
        Me.ShowInTaskbar = False
        Me.Text = "WME PSU"
        Me.tlp_Values.ResumeLayout(False)
        Me.tlp_Values.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlp_Values As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_CurrentScale As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_CurrentScale As System.Windows.Forms.Label
    Friend WithEvents tbo_VoltageScale As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Caption_tbo_VoltageScale As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatur_Master_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Temperatur_Master_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatur_Master_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Temperatur_Master_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatur_Slave_1_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Temperatur_Slave_1_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatur_Slave_1_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Temperatur_Slave_1_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatur_Slave_2_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Temperatur_Slave_2_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatur_Slave_2_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Temperatur_Slave_2_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatur_Slave_3_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Temperatur_Slave_3_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Temperatur_Slave_3_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_Temperatur_Slave_3_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_I_AV1F_0_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_I_AV1F_0_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_I_AV1F_1_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_I_AV1F_1_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_I_AV1F_2_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_I_AV1F_2_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_I_AV1F_3_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_I_AV1F_3_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_I_AV2F_0_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_I_AV2F_0_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_I_AV2F_1_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_I_AV2F_1_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_I_AV2F_2_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_I_AV2F_2_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_I_AV2F_3_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_I_AV2F_3_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_VDCAV_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_VDCAV_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_VOAV_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_Caption_lbl_VOAV_Value As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControl
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
End Class
End Namespace
