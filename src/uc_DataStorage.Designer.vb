Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_DataStorage
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        For Each uc_DS_Filter_x As UserControl In lst_uc_DS_Filter_x
            If uc_DS_Filter_x IsNot Nothing Then uc_DS_Filter_x.Dispose()
        Next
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_DataStorage))
        Me.lbl_Control = New System.Windows.Forms.Label
        Me.lbl_MeasurementResults = New System.Windows.Forms.Label
        Me.btn_StartStopMeasurement = New System.Windows.Forms.Button
        Me.lbl_Histogram_Rect = New System.Windows.Forms.Label
        Me.lbl_Control_Rect = New System.Windows.Forms.Label
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Hint_Headline = New System.Windows.Forms.Label
        Me.lbl_Hint_Rect = New System.Windows.Forms.Label
        Me.lbl_Hint = New System.Windows.Forms.Label
        Me.lbl_NumberOfMeasuredValues = New System.Windows.Forms.Label
        Me.tbo_SkippableValues = New System.Windows.Forms.TextBox
        Me.lbl_SkippableValues = New System.Windows.Forms.Label
        Me.lbl_PreTriggerValues = New System.Windows.Forms.Label
        Me.tbo_PreTriggerValues = New System.Windows.Forms.TextBox
        Me.rdo_FSP017_WriteComplete = New System.Windows.Forms.RadioButton
        Me.rdo_FSP017_ReadComplete = New System.Windows.Forms.RadioButton
        Me.rdo_FSP017_TriggerConditionDetected = New System.Windows.Forms.RadioButton
        Me.lbl_Settings = New System.Windows.Forms.Label
        Me.lbl_Settings_Rect = New System.Windows.Forms.Label
        Me.lbl_Status_Rect = New System.Windows.Forms.Label
        Me.lbl_Status = New System.Windows.Forms.Label
        Me.lbl_NumberOfValues = New System.Windows.Forms.Label
        Me.btn_DownloadMeasurements = New System.Windows.Forms.Button
        Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn = New System.Windows.Forms.CheckBox
        Me.chk_EnableControllerLockDuringDownload = New System.Windows.Forms.CheckBox
        Me.lbl_DataSource = New System.Windows.Forms.Label
        Me.mxc_DataSource = New ACU_Controls.MuxControl
        Me.btn_ReadDataStorageSettings = New System.Windows.Forms.Button
        Me.MyOwnProgressBar = New Power_Config_Advanced.MyOwnProgressBar
        Me.lbl_TimerNotRuning = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbl_Control
        '
        Me.lbl_Control.AutoSize = True
        Me.lbl_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Control.Location = New System.Drawing.Point(487, 246)
        Me.lbl_Control.Name = "lbl_Control"
        Me.lbl_Control.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Control.TabIndex = 561
        Me.lbl_Control.Text = "Control"
        Me.lbl_Control.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_MeasurementResults
        '
        Me.lbl_MeasurementResults.AutoSize = True
        Me.lbl_MeasurementResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MeasurementResults.Location = New System.Drawing.Point(9, 0)
        Me.lbl_MeasurementResults.Name = "lbl_MeasurementResults"
        Me.lbl_MeasurementResults.Size = New System.Drawing.Size(123, 13)
        Me.lbl_MeasurementResults.TabIndex = 557
        Me.lbl_MeasurementResults.Text = "Measurement results"
        Me.lbl_MeasurementResults.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_StartStopMeasurement
        '
        Me.btn_StartStopMeasurement.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_StartStopMeasurement.Location = New System.Drawing.Point(490, 262)
        Me.btn_StartStopMeasurement.Name = "btn_StartStopMeasurement"
        Me.btn_StartStopMeasurement.Size = New System.Drawing.Size(205, 32)
        Me.btn_StartStopMeasurement.TabIndex = 12
        Me.btn_StartStopMeasurement.Text = "Start/Stop measurement"
        Me.btn_StartStopMeasurement.UseVisualStyleBackColor = True
        '
        'lbl_Histogram_Rect
        '
        Me.lbl_Histogram_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Histogram_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Histogram_Rect.Location = New System.Drawing.Point(6, 7)
        Me.lbl_Histogram_Rect.Name = "lbl_Histogram_Rect"
        Me.lbl_Histogram_Rect.Size = New System.Drawing.Size(468, 476)
        Me.lbl_Histogram_Rect.TabIndex = 568
        '
        'lbl_Control_Rect
        '
        Me.lbl_Control_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Control_Rect.Location = New System.Drawing.Point(484, 253)
        Me.lbl_Control_Rect.Name = "lbl_Control_Rect"
        Me.lbl_Control_Rect.Size = New System.Drawing.Size(217, 84)
        Me.lbl_Control_Rect.TabIndex = 572
        '
        'Timer100ms
        '
        '
        'lbl_Hint_Headline
        '
        Me.lbl_Hint_Headline.AutoSize = True
        Me.lbl_Hint_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hint_Headline.Location = New System.Drawing.Point(487, 403)
        Me.lbl_Hint_Headline.Name = "lbl_Hint_Headline"
        Me.lbl_Hint_Headline.Size = New System.Drawing.Size(30, 13)
        Me.lbl_Hint_Headline.TabIndex = 529
        Me.lbl_Hint_Headline.Text = "Hint"
        '
        'lbl_Hint_Rect
        '
        Me.lbl_Hint_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Hint_Rect.Location = New System.Drawing.Point(484, 409)
        Me.lbl_Hint_Rect.Name = "lbl_Hint_Rect"
        Me.lbl_Hint_Rect.Size = New System.Drawing.Size(219, 103)
        Me.lbl_Hint_Rect.TabIndex = 564
        '
        'lbl_Hint
        '
        Me.lbl_Hint.ForeColor = System.Drawing.Color.Red
        Me.lbl_Hint.Location = New System.Drawing.Point(487, 419)
        Me.lbl_Hint.Name = "lbl_Hint"
        Me.lbl_Hint.Size = New System.Drawing.Size(214, 92)
        Me.lbl_Hint.TabIndex = 542
        Me.lbl_Hint.Text = resources.GetString("lbl_Hint.Text")
        '
        'lbl_NumberOfMeasuredValues
        '
        Me.lbl_NumberOfMeasuredValues.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_NumberOfMeasuredValues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_NumberOfMeasuredValues.Location = New System.Drawing.Point(638, 17)
        Me.lbl_NumberOfMeasuredValues.Name = "lbl_NumberOfMeasuredValues"
        Me.lbl_NumberOfMeasuredValues.Size = New System.Drawing.Size(57, 20)
        Me.lbl_NumberOfMeasuredValues.TabIndex = 576
        Me.lbl_NumberOfMeasuredValues.Text = "0"
        Me.lbl_NumberOfMeasuredValues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbo_SkippableValues
        '
        Me.tbo_SkippableValues.Location = New System.Drawing.Point(638, 38)
        Me.tbo_SkippableValues.Name = "tbo_SkippableValues"
        Me.tbo_SkippableValues.Size = New System.Drawing.Size(57, 20)
        Me.tbo_SkippableValues.TabIndex = 4
        Me.tbo_SkippableValues.Text = "0"
        Me.tbo_SkippableValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_SkippableValues
        '
        Me.lbl_SkippableValues.AutoSize = True
        Me.lbl_SkippableValues.Location = New System.Drawing.Point(487, 41)
        Me.lbl_SkippableValues.Name = "lbl_SkippableValues"
        Me.lbl_SkippableValues.Size = New System.Drawing.Size(124, 13)
        Me.lbl_SkippableValues.TabIndex = 556
        Me.lbl_SkippableValues.Text = "Number of values ​​to skip"
        '
        'lbl_PreTriggerValues
        '
        Me.lbl_PreTriggerValues.AutoSize = True
        Me.lbl_PreTriggerValues.Location = New System.Drawing.Point(487, 62)
        Me.lbl_PreTriggerValues.Name = "lbl_PreTriggerValues"
        Me.lbl_PreTriggerValues.Size = New System.Drawing.Size(137, 13)
        Me.lbl_PreTriggerValues.TabIndex = 556
        Me.lbl_PreTriggerValues.Text = "Number of pre tigger values"
        '
        'tbo_PreTriggerValues
        '
        Me.tbo_PreTriggerValues.Location = New System.Drawing.Point(638, 59)
        Me.tbo_PreTriggerValues.Name = "tbo_PreTriggerValues"
        Me.tbo_PreTriggerValues.Size = New System.Drawing.Size(57, 20)
        Me.tbo_PreTriggerValues.TabIndex = 4
        Me.tbo_PreTriggerValues.Text = "0"
        Me.tbo_PreTriggerValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rdo_FSP017_WriteComplete
        '
        Me.rdo_FSP017_WriteComplete.AutoCheck = False
        Me.rdo_FSP017_WriteComplete.AutoSize = True
        Me.rdo_FSP017_WriteComplete.Location = New System.Drawing.Point(490, 199)
        Me.rdo_FSP017_WriteComplete.Name = "rdo_FSP017_WriteComplete"
        Me.rdo_FSP017_WriteComplete.Size = New System.Drawing.Size(96, 17)
        Me.rdo_FSP017_WriteComplete.TabIndex = 577
        Me.rdo_FSP017_WriteComplete.Text = "Write complete"
        Me.rdo_FSP017_WriteComplete.UseVisualStyleBackColor = True
        '
        'rdo_FSP017_ReadComplete
        '
        Me.rdo_FSP017_ReadComplete.AutoCheck = False
        Me.rdo_FSP017_ReadComplete.AutoSize = True
        Me.rdo_FSP017_ReadComplete.Location = New System.Drawing.Point(490, 219)
        Me.rdo_FSP017_ReadComplete.Name = "rdo_FSP017_ReadComplete"
        Me.rdo_FSP017_ReadComplete.Size = New System.Drawing.Size(97, 17)
        Me.rdo_FSP017_ReadComplete.TabIndex = 577
        Me.rdo_FSP017_ReadComplete.Text = "Read complete"
        Me.rdo_FSP017_ReadComplete.UseVisualStyleBackColor = True
        '
        'rdo_FSP017_TriggerConditionDetected
        '
        Me.rdo_FSP017_TriggerConditionDetected.AutoCheck = False
        Me.rdo_FSP017_TriggerConditionDetected.AutoSize = True
        Me.rdo_FSP017_TriggerConditionDetected.Cursor = System.Windows.Forms.Cursors.Default
        Me.rdo_FSP017_TriggerConditionDetected.Location = New System.Drawing.Point(490, 179)
        Me.rdo_FSP017_TriggerConditionDetected.Name = "rdo_FSP017_TriggerConditionDetected"
        Me.rdo_FSP017_TriggerConditionDetected.Size = New System.Drawing.Size(149, 17)
        Me.rdo_FSP017_TriggerConditionDetected.TabIndex = 577
        Me.rdo_FSP017_TriggerConditionDetected.Text = "Trigger condition detected"
        Me.rdo_FSP017_TriggerConditionDetected.UseVisualStyleBackColor = True
        '
        'lbl_Settings
        '
        Me.lbl_Settings.AutoSize = True
        Me.lbl_Settings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Settings.Location = New System.Drawing.Point(487, 0)
        Me.lbl_Settings.Name = "lbl_Settings"
        Me.lbl_Settings.Size = New System.Drawing.Size(53, 13)
        Me.lbl_Settings.TabIndex = 561
        Me.lbl_Settings.Text = "Settings"
        Me.lbl_Settings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Settings_Rect
        '
        Me.lbl_Settings_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Settings_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Settings_Rect.Location = New System.Drawing.Point(484, 7)
        Me.lbl_Settings_Rect.Name = "lbl_Settings_Rect"
        Me.lbl_Settings_Rect.Size = New System.Drawing.Size(217, 147)
        Me.lbl_Settings_Rect.TabIndex = 569
        '
        'lbl_Status_Rect
        '
        Me.lbl_Status_Rect.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Status_Rect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Status_Rect.Location = New System.Drawing.Point(484, 165)
        Me.lbl_Status_Rect.Name = "lbl_Status_Rect"
        Me.lbl_Status_Rect.Size = New System.Drawing.Size(217, 77)
        Me.lbl_Status_Rect.TabIndex = 569
        '
        'lbl_Status
        '
        Me.lbl_Status.AutoSize = True
        Me.lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Status.Location = New System.Drawing.Point(487, 158)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Status.TabIndex = 561
        Me.lbl_Status.Text = "Status"
        Me.lbl_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_NumberOfValues
        '
        Me.lbl_NumberOfValues.AutoSize = True
        Me.lbl_NumberOfValues.Location = New System.Drawing.Point(487, 21)
        Me.lbl_NumberOfValues.Name = "lbl_NumberOfValues"
        Me.lbl_NumberOfValues.Size = New System.Drawing.Size(109, 13)
        Me.lbl_NumberOfValues.TabIndex = 556
        Me.lbl_NumberOfValues.Text = "Number of values (fix)"
        '
        'btn_DownloadMeasurements
        '
        Me.btn_DownloadMeasurements.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_DownloadMeasurements.Location = New System.Drawing.Point(490, 300)
        Me.btn_DownloadMeasurements.Name = "btn_DownloadMeasurements"
        Me.btn_DownloadMeasurements.Size = New System.Drawing.Size(205, 32)
        Me.btn_DownloadMeasurements.TabIndex = 12
        Me.btn_DownloadMeasurements.Text = "Download measurements"
        Me.btn_DownloadMeasurements.UseVisualStyleBackColor = True
        '
        'chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn
        '
        Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.Location = New System.Drawing.Point(490, 338)
        Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.Name = "chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn"
        Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.Size = New System.Drawing.Size(196, 39)
        Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.TabIndex = 578
        Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.Text = "Loading data even though the power supply is switched on"
        Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.UseVisualStyleBackColor = True
        Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn.Visible = False
        '
        'chk_EnableControllerLockDuringDownload
        '
        Me.chk_EnableControllerLockDuringDownload.AutoSize = True
        Me.chk_EnableControllerLockDuringDownload.Location = New System.Drawing.Point(490, 377)
        Me.chk_EnableControllerLockDuringDownload.Name = "chk_EnableControllerLockDuringDownload"
        Me.chk_EnableControllerLockDuringDownload.Size = New System.Drawing.Size(209, 17)
        Me.chk_EnableControllerLockDuringDownload.TabIndex = 578
        Me.chk_EnableControllerLockDuringDownload.Text = "Enable controller lock during download"
        Me.chk_EnableControllerLockDuringDownload.UseVisualStyleBackColor = True
        Me.chk_EnableControllerLockDuringDownload.Visible = False
        '
        'lbl_DataSource
        '
        Me.lbl_DataSource.AutoSize = True
        Me.lbl_DataSource.Location = New System.Drawing.Point(487, 83)
        Me.lbl_DataSource.Name = "lbl_DataSource"
        Me.lbl_DataSource.Size = New System.Drawing.Size(65, 13)
        Me.lbl_DataSource.TabIndex = 556
        Me.lbl_DataSource.Text = "Data source"
        '
        'mxc_DataSource
        '
        Me.mxc_DataSource.Location = New System.Drawing.Point(490, 99)
        Me.mxc_DataSource.Name = "mxc_DataSource"
        Me.mxc_DataSource.pbInvertedOutputCheckBoxVisible = False
        Me.mxc_DataSource.pbUserChangedControlSettings = False
        Me.mxc_DataSource.piControlLargeWidth = 610
        Me.mxc_DataSource.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 205
        Me.mxc_DataSource.psControlName = "Multiplexer"
        Me.mxc_DataSource.Size = New System.Drawing.Size(205, 25)
        Me.mxc_DataSource.TabIndex = 580
        '
        'btn_ReadDataStorageSettings
        '
        Me.btn_ReadDataStorageSettings.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_ReadDataStorageSettings.Location = New System.Drawing.Point(490, 126)
        Me.btn_ReadDataStorageSettings.Name = "btn_ReadDataStorageSettings"
        Me.btn_ReadDataStorageSettings.Size = New System.Drawing.Size(205, 24)
        Me.btn_ReadDataStorageSettings.TabIndex = 12
        Me.btn_ReadDataStorageSettings.Text = "Read data storage settings"
        Me.btn_ReadDataStorageSettings.UseVisualStyleBackColor = True
        '
        'MyOwnProgressBar
        '
        Me.MyOwnProgressBar.FontBackColor = System.Drawing.SystemColors.HighlightText
        Me.MyOwnProgressBar.FontForeColor = System.Drawing.SystemColors.WindowText
        Me.MyOwnProgressBar.GradientColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MyOwnProgressBar.Location = New System.Drawing.Point(6, 486)
        Me.MyOwnProgressBar.Name = "MyOwnProgressBar"
        Me.MyOwnProgressBar.Size = New System.Drawing.Size(468, 26)
        Me.MyOwnProgressBar.TabIndex = 574
        Me.MyOwnProgressBar.Text = "MyOwnProgressBar"
        '
        'lbl_TimerNotRuning
        '
        Me.lbl_TimerNotRuning.AutoSize = True
        Me.lbl_TimerNotRuning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TimerNotRuning.ForeColor = System.Drawing.Color.Red
        Me.lbl_TimerNotRuning.Location = New System.Drawing.Point(709, 496)
        Me.lbl_TimerNotRuning.Name = "lbl_TimerNotRuning"
        Me.lbl_TimerNotRuning.Size = New System.Drawing.Size(142, 16)
        Me.lbl_TimerNotRuning.TabIndex = 581
        Me.lbl_TimerNotRuning.Text = "Timer NOT running!"
        '
        'uc_DataStorage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.mxc_DataSource)
        Me.Controls.Add(Me.lbl_TimerNotRuning)
        Me.Controls.Add(Me.chk_EnableControllerLockDuringDownload)
        Me.Controls.Add(Me.chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn)
        Me.Controls.Add(Me.rdo_FSP017_WriteComplete)
        Me.Controls.Add(Me.rdo_FSP017_ReadComplete)
        Me.Controls.Add(Me.rdo_FSP017_TriggerConditionDetected)
        Me.Controls.Add(Me.lbl_NumberOfMeasuredValues)
        Me.Controls.Add(Me.lbl_Hint)
        Me.Controls.Add(Me.MyOwnProgressBar)
        Me.Controls.Add(Me.tbo_PreTriggerValues)
        Me.Controls.Add(Me.tbo_SkippableValues)
        Me.Controls.Add(Me.lbl_Status)
        Me.Controls.Add(Me.lbl_Settings)
        Me.Controls.Add(Me.lbl_Control)
        Me.Controls.Add(Me.lbl_MeasurementResults)
        Me.Controls.Add(Me.lbl_DataSource)
        Me.Controls.Add(Me.lbl_PreTriggerValues)
        Me.Controls.Add(Me.lbl_NumberOfValues)
        Me.Controls.Add(Me.lbl_SkippableValues)
        Me.Controls.Add(Me.lbl_Hint_Headline)
        Me.Controls.Add(Me.btn_ReadDataStorageSettings)
        Me.Controls.Add(Me.btn_DownloadMeasurements)
        Me.Controls.Add(Me.btn_StartStopMeasurement)
        Me.Controls.Add(Me.lbl_Control_Rect)
        Me.Controls.Add(Me.lbl_Settings_Rect)
        Me.Controls.Add(Me.lbl_Status_Rect)
        Me.Controls.Add(Me.lbl_Hint_Rect)
        Me.Controls.Add(Me.lbl_Histogram_Rect)
        Me.Name = "uc_DataStorage"
        Me.Size = New System.Drawing.Size(1100, 520)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Control As System.Windows.Forms.Label
    Friend WithEvents lbl_MeasurementResults As System.Windows.Forms.Label
    Friend WithEvents btn_StartStopMeasurement As System.Windows.Forms.Button
    Friend WithEvents lbl_Histogram_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_Control_Rect As System.Windows.Forms.Label
    Friend WithEvents Timer100ms As System.Windows.Forms.Timer
    Friend WithEvents MyOwnProgressBar As MyOwnProgressBar
    Friend WithEvents lbl_Hint_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfMeasuredValues As System.Windows.Forms.Label
    Friend WithEvents tbo_SkippableValues As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SkippableValues As System.Windows.Forms.Label
    Friend WithEvents lbl_PreTriggerValues As System.Windows.Forms.Label
    Friend WithEvents tbo_PreTriggerValues As System.Windows.Forms.TextBox
    Friend WithEvents rdo_FSP017_WriteComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_FSP017_ReadComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_FSP017_TriggerConditionDetected As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Settings As System.Windows.Forms.Label
    Friend WithEvents lbl_Settings_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_Status_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfValues As System.Windows.Forms.Label
    Friend WithEvents btn_DownloadMeasurements As System.Windows.Forms.Button
    Friend WithEvents chk_LoadingDataEvenThoughThePowerConverterIsSwitchedOn As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnableControllerLockDuringDownload As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_DataSource As System.Windows.Forms.Label
    Friend WithEvents mxc_DataSource As ACU_Controls.MuxControl
    Friend WithEvents btn_ReadDataStorageSettings As System.Windows.Forms.Button
    Friend WithEvents lbl_TimerNotRuning As System.Windows.Forms.Label

End Class
End Namespace
