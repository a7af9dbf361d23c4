Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_DataLogger
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        'Wenn die Elternform geschlossen wird, soll der Mux auf 'Inaktiv' gestellt werden.
        If ProjectWideVariables.bApplicationIsTerminated = False Then IfParentFormIsClosedRemoveItFromDataLoggerChannelSelectors()

        For i As Integer = 1 To 20
            Dim current_control As ACU_Controls.MuxControl = CType(Me.Controls("mxctrl_DataLogger" & i.ToString("00")), ACU_Controls.MuxControl)

            If current_control IsNot Nothing Then
                RemoveHandler current_control.evt_MuxControlSelectedIndexORInvertCheckedChanged, AddressOf Me.DataLoggerMuxChanged
            End If
        Next

        RemoveHandler evt_modEvents_To_frmDataLogger_ucDataLoggerMuxControlSelectionChanged, AddressOf Me.CheckIfDataLoggerChannelAlreadyUsedByOtherModule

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
        Me.lbl_mxctrl_DataLogger01 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger02 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger03 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger04 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger05 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger06 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger07 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger08 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger09 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger10 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger11 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger12 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger13 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger14 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger15 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger16 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger17 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger18 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger19 = New System.Windows.Forms.Label()
        Me.lbl_mxctrl_DataLogger20 = New System.Windows.Forms.Label()
        Me.mxctrl_DataLogger01 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger02 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger03 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger04 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger05 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger06 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger07 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger08 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger09 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger10 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger20 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger19 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger18 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger17 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger16 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger15 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger14 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger13 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger12 = New ACU_Controls.MuxControl()
        Me.mxctrl_DataLogger11 = New ACU_Controls.MuxControl()
        Me.SuspendLayout()
        '
        'lbl_mxctrl_DataLogger01
        '
        Me.lbl_mxctrl_DataLogger01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger01.Location = New System.Drawing.Point(6, 7)
        Me.lbl_mxctrl_DataLogger01.Name = "lbl_mxctrl_DataLogger01"
        Me.lbl_mxctrl_DataLogger01.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger01.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger02
        '
        Me.lbl_mxctrl_DataLogger02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger02.Location = New System.Drawing.Point(6, 64)
        Me.lbl_mxctrl_DataLogger02.Name = "lbl_mxctrl_DataLogger02"
        Me.lbl_mxctrl_DataLogger02.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger02.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger03
        '
        Me.lbl_mxctrl_DataLogger03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger03.Location = New System.Drawing.Point(6, 121)
        Me.lbl_mxctrl_DataLogger03.Name = "lbl_mxctrl_DataLogger03"
        Me.lbl_mxctrl_DataLogger03.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger03.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger04
        '
        Me.lbl_mxctrl_DataLogger04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger04.Location = New System.Drawing.Point(6, 178)
        Me.lbl_mxctrl_DataLogger04.Name = "lbl_mxctrl_DataLogger04"
        Me.lbl_mxctrl_DataLogger04.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger04.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger05
        '
        Me.lbl_mxctrl_DataLogger05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger05.Location = New System.Drawing.Point(6, 235)
        Me.lbl_mxctrl_DataLogger05.Name = "lbl_mxctrl_DataLogger05"
        Me.lbl_mxctrl_DataLogger05.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger05.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger06
        '
        Me.lbl_mxctrl_DataLogger06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger06.Location = New System.Drawing.Point(6, 292)
        Me.lbl_mxctrl_DataLogger06.Name = "lbl_mxctrl_DataLogger06"
        Me.lbl_mxctrl_DataLogger06.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger06.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger07
        '
        Me.lbl_mxctrl_DataLogger07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger07.Location = New System.Drawing.Point(6, 349)
        Me.lbl_mxctrl_DataLogger07.Name = "lbl_mxctrl_DataLogger07"
        Me.lbl_mxctrl_DataLogger07.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger07.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger08
        '
        Me.lbl_mxctrl_DataLogger08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger08.Location = New System.Drawing.Point(6, 406)
        Me.lbl_mxctrl_DataLogger08.Name = "lbl_mxctrl_DataLogger08"
        Me.lbl_mxctrl_DataLogger08.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger08.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger09
        '
        Me.lbl_mxctrl_DataLogger09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger09.Location = New System.Drawing.Point(6, 463)
        Me.lbl_mxctrl_DataLogger09.Name = "lbl_mxctrl_DataLogger09"
        Me.lbl_mxctrl_DataLogger09.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger09.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger10
        '
        Me.lbl_mxctrl_DataLogger10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger10.Location = New System.Drawing.Point(6, 520)
        Me.lbl_mxctrl_DataLogger10.Name = "lbl_mxctrl_DataLogger10"
        Me.lbl_mxctrl_DataLogger10.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger10.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger11
        '
        Me.lbl_mxctrl_DataLogger11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger11.Location = New System.Drawing.Point(304, 7)
        Me.lbl_mxctrl_DataLogger11.Name = "lbl_mxctrl_DataLogger11"
        Me.lbl_mxctrl_DataLogger11.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger11.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger12
        '
        Me.lbl_mxctrl_DataLogger12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger12.Location = New System.Drawing.Point(304, 64)
        Me.lbl_mxctrl_DataLogger12.Name = "lbl_mxctrl_DataLogger12"
        Me.lbl_mxctrl_DataLogger12.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger12.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger13
        '
        Me.lbl_mxctrl_DataLogger13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger13.Location = New System.Drawing.Point(304, 121)
        Me.lbl_mxctrl_DataLogger13.Name = "lbl_mxctrl_DataLogger13"
        Me.lbl_mxctrl_DataLogger13.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger13.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger14
        '
        Me.lbl_mxctrl_DataLogger14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger14.Location = New System.Drawing.Point(304, 178)
        Me.lbl_mxctrl_DataLogger14.Name = "lbl_mxctrl_DataLogger14"
        Me.lbl_mxctrl_DataLogger14.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger14.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger15
        '
        Me.lbl_mxctrl_DataLogger15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger15.Location = New System.Drawing.Point(304, 235)
        Me.lbl_mxctrl_DataLogger15.Name = "lbl_mxctrl_DataLogger15"
        Me.lbl_mxctrl_DataLogger15.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger15.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger16
        '
        Me.lbl_mxctrl_DataLogger16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger16.Location = New System.Drawing.Point(304, 292)
        Me.lbl_mxctrl_DataLogger16.Name = "lbl_mxctrl_DataLogger16"
        Me.lbl_mxctrl_DataLogger16.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger16.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger17
        '
        Me.lbl_mxctrl_DataLogger17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger17.Location = New System.Drawing.Point(304, 349)
        Me.lbl_mxctrl_DataLogger17.Name = "lbl_mxctrl_DataLogger17"
        Me.lbl_mxctrl_DataLogger17.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger17.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger18
        '
        Me.lbl_mxctrl_DataLogger18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger18.Location = New System.Drawing.Point(304, 406)
        Me.lbl_mxctrl_DataLogger18.Name = "lbl_mxctrl_DataLogger18"
        Me.lbl_mxctrl_DataLogger18.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger18.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger19
        '
        Me.lbl_mxctrl_DataLogger19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger19.Location = New System.Drawing.Point(304, 463)
        Me.lbl_mxctrl_DataLogger19.Name = "lbl_mxctrl_DataLogger19"
        Me.lbl_mxctrl_DataLogger19.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger19.TabIndex = 40
        '
        'lbl_mxctrl_DataLogger20
        '
        Me.lbl_mxctrl_DataLogger20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mxctrl_DataLogger20.Location = New System.Drawing.Point(304, 520)
        Me.lbl_mxctrl_DataLogger20.Name = "lbl_mxctrl_DataLogger20"
        Me.lbl_mxctrl_DataLogger20.Size = New System.Drawing.Size(272, 58)
        Me.lbl_mxctrl_DataLogger20.TabIndex = 40
        '
        'mxctrl_DataLogger01
        '
        Me.mxctrl_DataLogger01.Location = New System.Drawing.Point(7, 8)
        Me.mxctrl_DataLogger01.Name = "mxctrl_DataLogger01"
        Me.mxctrl_DataLogger01.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger01.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger01.piControlLargeWidth = 270
        Me.mxctrl_DataLogger01.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger01.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger01.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger01.TabIndex = 0
        '
        'mxctrl_DataLogger02
        '
        Me.mxctrl_DataLogger02.Location = New System.Drawing.Point(7, 65)
        Me.mxctrl_DataLogger02.Name = "mxctrl_DataLogger02"
        Me.mxctrl_DataLogger02.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger02.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger02.piControlLargeWidth = 270
        Me.mxctrl_DataLogger02.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger02.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger02.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger02.TabIndex = 1
        '
        'mxctrl_DataLogger03
        '
        Me.mxctrl_DataLogger03.Location = New System.Drawing.Point(7, 123)
        Me.mxctrl_DataLogger03.Name = "mxctrl_DataLogger03"
        Me.mxctrl_DataLogger03.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger03.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger03.piControlLargeWidth = 270
        Me.mxctrl_DataLogger03.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger03.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger03.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger03.TabIndex = 2
        '
        'mxctrl_DataLogger04
        '
        Me.mxctrl_DataLogger04.Location = New System.Drawing.Point(7, 179)
        Me.mxctrl_DataLogger04.Name = "mxctrl_DataLogger04"
        Me.mxctrl_DataLogger04.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger04.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger04.piControlLargeWidth = 270
        Me.mxctrl_DataLogger04.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger04.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger04.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger04.TabIndex = 3
        '
        'mxctrl_DataLogger05
        '
        Me.mxctrl_DataLogger05.Location = New System.Drawing.Point(7, 236)
        Me.mxctrl_DataLogger05.Name = "mxctrl_DataLogger05"
        Me.mxctrl_DataLogger05.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger05.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger05.piControlLargeWidth = 270
        Me.mxctrl_DataLogger05.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger05.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger05.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger05.TabIndex = 4
        '
        'mxctrl_DataLogger06
        '
        Me.mxctrl_DataLogger06.Location = New System.Drawing.Point(7, 293)
        Me.mxctrl_DataLogger06.Name = "mxctrl_DataLogger06"
        Me.mxctrl_DataLogger06.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger06.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger06.piControlLargeWidth = 270
        Me.mxctrl_DataLogger06.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger06.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger06.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger06.TabIndex = 5
        '
        'mxctrl_DataLogger07
        '
        Me.mxctrl_DataLogger07.Location = New System.Drawing.Point(7, 350)
        Me.mxctrl_DataLogger07.Name = "mxctrl_DataLogger07"
        Me.mxctrl_DataLogger07.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger07.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger07.piControlLargeWidth = 270
        Me.mxctrl_DataLogger07.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger07.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger07.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger07.TabIndex = 6
        '
        'mxctrl_DataLogger08
        '
        Me.mxctrl_DataLogger08.Location = New System.Drawing.Point(7, 407)
        Me.mxctrl_DataLogger08.Name = "mxctrl_DataLogger08"
        Me.mxctrl_DataLogger08.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger08.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger08.piControlLargeWidth = 270
        Me.mxctrl_DataLogger08.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger08.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger08.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger08.TabIndex = 7
        '
        'mxctrl_DataLogger09
        '
        Me.mxctrl_DataLogger09.Location = New System.Drawing.Point(7, 464)
        Me.mxctrl_DataLogger09.Name = "mxctrl_DataLogger09"
        Me.mxctrl_DataLogger09.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger09.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger09.piControlLargeWidth = 270
        Me.mxctrl_DataLogger09.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger09.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger09.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger09.TabIndex = 8
        '
        'mxctrl_DataLogger10
        '
        Me.mxctrl_DataLogger10.Location = New System.Drawing.Point(7, 521)
        Me.mxctrl_DataLogger10.Name = "mxctrl_DataLogger10"
        Me.mxctrl_DataLogger10.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger10.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger10.piControlLargeWidth = 270
        Me.mxctrl_DataLogger10.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger10.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger10.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger10.TabIndex = 9
        '
        'mxctrl_DataLogger20
        '
        Me.mxctrl_DataLogger20.Location = New System.Drawing.Point(305, 521)
        Me.mxctrl_DataLogger20.Name = "mxctrl_DataLogger20"
        Me.mxctrl_DataLogger20.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger20.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger20.piControlLargeWidth = 270
        Me.mxctrl_DataLogger20.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger20.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger20.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger20.TabIndex = 19
        '
        'mxctrl_DataLogger19
        '
        Me.mxctrl_DataLogger19.Location = New System.Drawing.Point(305, 464)
        Me.mxctrl_DataLogger19.Name = "mxctrl_DataLogger19"
        Me.mxctrl_DataLogger19.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger19.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger19.piControlLargeWidth = 270
        Me.mxctrl_DataLogger19.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger19.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger19.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger19.TabIndex = 18
        '
        'mxctrl_DataLogger18
        '
        Me.mxctrl_DataLogger18.Location = New System.Drawing.Point(305, 407)
        Me.mxctrl_DataLogger18.Name = "mxctrl_DataLogger18"
        Me.mxctrl_DataLogger18.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger18.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger18.piControlLargeWidth = 270
        Me.mxctrl_DataLogger18.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger18.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger18.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger18.TabIndex = 17
        '
        'mxctrl_DataLogger17
        '
        Me.mxctrl_DataLogger17.Location = New System.Drawing.Point(305, 350)
        Me.mxctrl_DataLogger17.Name = "mxctrl_DataLogger17"
        Me.mxctrl_DataLogger17.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger17.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger17.piControlLargeWidth = 270
        Me.mxctrl_DataLogger17.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger17.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger17.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger17.TabIndex = 16
        '
        'mxctrl_DataLogger16
        '
        Me.mxctrl_DataLogger16.Location = New System.Drawing.Point(305, 293)
        Me.mxctrl_DataLogger16.Name = "mxctrl_DataLogger16"
        Me.mxctrl_DataLogger16.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger16.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger16.piControlLargeWidth = 270
        Me.mxctrl_DataLogger16.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger16.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger16.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger16.TabIndex = 15
        '
        'mxctrl_DataLogger15
        '
        Me.mxctrl_DataLogger15.Location = New System.Drawing.Point(305, 236)
        Me.mxctrl_DataLogger15.Name = "mxctrl_DataLogger15"
        Me.mxctrl_DataLogger15.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger15.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger15.piControlLargeWidth = 270
        Me.mxctrl_DataLogger15.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger15.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger15.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger15.TabIndex = 14
        '
        'mxctrl_DataLogger14
        '
        Me.mxctrl_DataLogger14.Location = New System.Drawing.Point(305, 179)
        Me.mxctrl_DataLogger14.Name = "mxctrl_DataLogger14"
        Me.mxctrl_DataLogger14.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger14.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger14.piControlLargeWidth = 270
        Me.mxctrl_DataLogger14.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger14.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger14.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger14.TabIndex = 13
        '
        'mxctrl_DataLogger13
        '
        Me.mxctrl_DataLogger13.Location = New System.Drawing.Point(305, 122)
        Me.mxctrl_DataLogger13.Name = "mxctrl_DataLogger13"
        Me.mxctrl_DataLogger13.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger13.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger13.piControlLargeWidth = 270
        Me.mxctrl_DataLogger13.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger13.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger13.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger13.TabIndex = 12
        '
        'mxctrl_DataLogger12
        '
        Me.mxctrl_DataLogger12.Location = New System.Drawing.Point(305, 65)
        Me.mxctrl_DataLogger12.Name = "mxctrl_DataLogger12"
        Me.mxctrl_DataLogger12.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger12.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger12.piControlLargeWidth = 270
        Me.mxctrl_DataLogger12.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger12.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger12.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger12.TabIndex = 11
        '
        'mxctrl_DataLogger11
        '
        Me.mxctrl_DataLogger11.Location = New System.Drawing.Point(305, 8)
        Me.mxctrl_DataLogger11.Name = "mxctrl_DataLogger11"
        Me.mxctrl_DataLogger11.pbInvertedOutputCheckBoxVisible = False
        Me.mxctrl_DataLogger11.pbUserChangedControlSettings = False
        Me.mxctrl_DataLogger11.piControlLargeWidth = 270
        Me.mxctrl_DataLogger11.piExpandControlButtonSizeWidthWhenControlNOTExpanded = 270
        Me.mxctrl_DataLogger11.psControlName = "Multiplexer"
        Me.mxctrl_DataLogger11.Size = New System.Drawing.Size(270, 25)
        Me.mxctrl_DataLogger11.TabIndex = 10
        '
        'uc_DataLogger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.mxctrl_DataLogger20)
        Me.Controls.Add(Me.mxctrl_DataLogger19)
        Me.Controls.Add(Me.mxctrl_DataLogger18)
        Me.Controls.Add(Me.mxctrl_DataLogger17)
        Me.Controls.Add(Me.mxctrl_DataLogger16)
        Me.Controls.Add(Me.mxctrl_DataLogger15)
        Me.Controls.Add(Me.mxctrl_DataLogger14)
        Me.Controls.Add(Me.mxctrl_DataLogger13)
        Me.Controls.Add(Me.mxctrl_DataLogger12)
        Me.Controls.Add(Me.mxctrl_DataLogger11)
        Me.Controls.Add(Me.mxctrl_DataLogger01)
        Me.Controls.Add(Me.mxctrl_DataLogger02)
        Me.Controls.Add(Me.mxctrl_DataLogger03)
        Me.Controls.Add(Me.mxctrl_DataLogger04)
        Me.Controls.Add(Me.mxctrl_DataLogger05)
        Me.Controls.Add(Me.mxctrl_DataLogger06)
        Me.Controls.Add(Me.mxctrl_DataLogger07)
        Me.Controls.Add(Me.mxctrl_DataLogger08)
        Me.Controls.Add(Me.mxctrl_DataLogger09)
        Me.Controls.Add(Me.mxctrl_DataLogger10)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger01)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger20)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger19)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger18)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger17)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger16)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger15)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger14)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger13)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger12)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger11)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger10)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger09)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger08)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger07)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger06)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger05)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger04)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger03)
        Me.Controls.Add(Me.lbl_mxctrl_DataLogger02)
        Me.Name = "uc_DataLogger"
        Me.Size = New System.Drawing.Size(585, 584)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_mxctrl_DataLogger01 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger02 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger03 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger04 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger05 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger06 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger07 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger08 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger09 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger10 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger11 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger12 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger13 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger14 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger15 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger16 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger17 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger18 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger19 As System.Windows.Forms.Label
    Friend WithEvents lbl_mxctrl_DataLogger20 As System.Windows.Forms.Label
    Friend WithEvents mxctrl_DataLogger01 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger02 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger03 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger04 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger05 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger06 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger07 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger08 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger09 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger10 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger20 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger19 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger18 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger17 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger16 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger15 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger14 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger13 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger12 As ACU_Controls.MuxControl
    Friend WithEvents mxctrl_DataLogger11 As ACU_Controls.MuxControl

End Class
End Namespace
