Namespace Power_Config_Advanced
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.mnuFile_Load = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFile_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_SaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFile_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFile_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFile_Recent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileRecentDropDown01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileRecentDropDown02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileRecentDropDown03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileRecentDropDown04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFile_ClosePCA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_StartPowerConverterAcceptanceTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_StartModuleTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_GenerateModifyXTSTTestFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools_FWUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools_DownloadAndSafeXPC7ConfigFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools_DataLogger = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools_InterlockListGenerator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_ACU_PARATextFileGenerator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_QRCodeGenerator = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools_GPIBInterface = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_FieldCalibration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_DecryptXREPFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_ExciteSPIModules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_SendFGHexFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.PathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUSB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUSB_SearchForUSBDevices = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUSBcbo_USBFoundDevicesList = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuUSB_AutoConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUSB_ConnectUSBDevice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUSB_EnableDisableUSBDiagnosticLogFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUSB_ClearUSBSendingBuffer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindows_MinimizeAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindows_NormalizeAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindows_RearrangeAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_SupportedModules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_HelpInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_AskForHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_CheckForUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lbl_PCA_MFU_USBCommunicationStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_AutoSaveStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_SystemCulture = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer100ms = New System.Windows.Forms.Timer(Me.components)
        Me.BackGroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ToolStripForMenuShortcuts = New System.Windows.Forms.ToolStrip()
        Me.btn_ToolStripForMenuShortcutsFileNew = New System.Windows.Forms.ToolStripButton()
        Me.btn_ToolStripForMenuShortcutsOpenFile = New System.Windows.Forms.ToolStripButton()
        Me.btn_ToolStripForMenuShortcutsSaveFile = New System.Windows.Forms.ToolStripButton()
        Me.DruckenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AusschneidenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.KopierenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.EinfügenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HilfeToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_WriteToRAM = New System.Windows.Forms.ToolStripButton()
        Me.btn_WriteToFlash = New System.Windows.Forms.ToolStripButton()
        Me.btn_AutoConf = New System.Windows.Forms.ToolStripButton()
        Me.btn_WR_IntTxt_ToFlash = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripForModuleDirectAccess = New System.Windows.Forms.ToolStrip()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip_OpenedFilenames = New System.Windows.Forms.StatusStrip()
        Me.lbl_OpenedFiles = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_OpenedConfigFileName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_OpenedReportFileName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_OpenedXTSTFileName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStripForMenuShortcuts.SuspendLayout()
        Me.StatusStrip_OpenedFilenames.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuFile_Load
        '
        Me.mnuFile_Load.Image = CType(resources.GetObject("mnuFile_Load.Image"), System.Drawing.Image)
        Me.mnuFile_Load.Name = "mnuFile_Load"
        Me.mnuFile_Load.Size = New System.Drawing.Size(136, 22)
        Me.mnuFile_Load.Text = "&Load"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.mnuUSB, Me.mnuWindows, Me.mnuHelp})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.mnuWindows
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(869, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_Load, Me.mnuFileSeparator1, Me.menuFile_Save, Me.mnuFile_SaveAs, Me.mnuFileSeparator2, Me.mnuFile_New, Me.ToolStripSeparator3, Me.mnuFile_Settings, Me.ToolStripSeparator5, Me.mnuFile_Recent, Me.ToolStripSeparator4, Me.mnuFile_ClosePCA})
        Me.mnuFile.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileSeparator1
        '
        Me.mnuFileSeparator1.Name = "mnuFileSeparator1"
        Me.mnuFileSeparator1.Size = New System.Drawing.Size(133, 6)
        '
        'menuFile_Save
        '
        Me.menuFile_Save.Image = CType(resources.GetObject("menuFile_Save.Image"), System.Drawing.Image)
        Me.menuFile_Save.Name = "menuFile_Save"
        Me.menuFile_Save.Size = New System.Drawing.Size(136, 22)
        Me.menuFile_Save.Text = "&Save"
        '
        'mnuFile_SaveAs
        '
        Me.mnuFile_SaveAs.Name = "mnuFile_SaveAs"
        Me.mnuFile_SaveAs.Size = New System.Drawing.Size(136, 22)
        Me.mnuFile_SaveAs.Text = "S&ave as"
        '
        'mnuFileSeparator2
        '
        Me.mnuFileSeparator2.Name = "mnuFileSeparator2"
        Me.mnuFileSeparator2.Size = New System.Drawing.Size(133, 6)
        '
        'mnuFile_New
        '
        Me.mnuFile_New.Image = CType(resources.GetObject("mnuFile_New.Image"), System.Drawing.Image)
        Me.mnuFile_New.Name = "mnuFile_New"
        Me.mnuFile_New.Size = New System.Drawing.Size(136, 22)
        Me.mnuFile_New.Text = "&New"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(133, 6)
        '
        'mnuFile_Settings
        '
        Me.mnuFile_Settings.Name = "mnuFile_Settings"
        Me.mnuFile_Settings.Size = New System.Drawing.Size(136, 22)
        Me.mnuFile_Settings.Text = "S&ettings"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(133, 6)
        '
        'mnuFile_Recent
        '
        Me.mnuFile_Recent.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileRecentDropDown01, Me.mnuFileRecentDropDown02, Me.mnuFileRecentDropDown03, Me.mnuFileRecentDropDown04})
        Me.mnuFile_Recent.Name = "mnuFile_Recent"
        Me.mnuFile_Recent.Size = New System.Drawing.Size(136, 22)
        Me.mnuFile_Recent.Text = "&Recent Files"
        '
        'mnuFileRecentDropDown01
        '
        Me.mnuFileRecentDropDown01.Name = "mnuFileRecentDropDown01"
        Me.mnuFileRecentDropDown01.Size = New System.Drawing.Size(140, 22)
        Me.mnuFileRecentDropDown01.Text = "RecentFile01"
        '
        'mnuFileRecentDropDown02
        '
        Me.mnuFileRecentDropDown02.Name = "mnuFileRecentDropDown02"
        Me.mnuFileRecentDropDown02.Size = New System.Drawing.Size(140, 22)
        Me.mnuFileRecentDropDown02.Text = "RecentFile02"
        '
        'mnuFileRecentDropDown03
        '
        Me.mnuFileRecentDropDown03.Name = "mnuFileRecentDropDown03"
        Me.mnuFileRecentDropDown03.Size = New System.Drawing.Size(140, 22)
        Me.mnuFileRecentDropDown03.Text = "RecentFile03"
        '
        'mnuFileRecentDropDown04
        '
        Me.mnuFileRecentDropDown04.Name = "mnuFileRecentDropDown04"
        Me.mnuFileRecentDropDown04.Size = New System.Drawing.Size(140, 22)
        Me.mnuFileRecentDropDown04.Text = "RecentFile04"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(133, 6)
        '
        'mnuFile_ClosePCA
        '
        Me.mnuFile_ClosePCA.Image = CType(resources.GetObject("mnuFile_ClosePCA.Image"), System.Drawing.Image)
        Me.mnuFile_ClosePCA.Name = "mnuFile_ClosePCA"
        Me.mnuFile_ClosePCA.Size = New System.Drawing.Size(136, 22)
        Me.mnuFile_ClosePCA.Text = "&Close PCA"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTools_StartPowerConverterAcceptanceTest, Me.mnuTools_StartModuleTest, Me.mnuTools_GenerateModifyXTSTTestFile, Me.ToolStripSeparator12, Me.mnuTools_FWUpdate, Me.ToolStripSeparator8, Me.mnuTools_DownloadAndSafeXPC7ConfigFile, Me.ToolStripSeparator7, Me.mnuTools_DataLogger, Me.ToolStripSeparator11, Me.mnuTools_InterlockListGenerator, Me.mnuTools_ACU_PARATextFileGenerator, Me.mnuTools_QRCodeGenerator, Me.ToolStripSeparator9, Me.mnuTools_GPIBInterface, Me.mnuTools_FieldCalibration, Me.mnuTools_DecryptXREPFile, Me.mnuTools_ExciteSPIModules, Me.mnuTools_SendFGHexFile, Me.PathToolStripMenuItem})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(47, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'mnuTools_StartPowerConverterAcceptanceTest
        '
        Me.mnuTools_StartPowerConverterAcceptanceTest.Name = "mnuTools_StartPowerConverterAcceptanceTest"
        Me.mnuTools_StartPowerConverterAcceptanceTest.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_StartPowerConverterAcceptanceTest.Text = "&Start Power Converter Acceptance Test"
        '
        'mnuTools_StartModuleTest
        '
        Me.mnuTools_StartModuleTest.Name = "mnuTools_StartModuleTest"
        Me.mnuTools_StartModuleTest.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_StartModuleTest.Text = "S&tart Module Test"
        '
        'mnuTools_GenerateModifyXTSTTestFile
        '
        Me.mnuTools_GenerateModifyXTSTTestFile.Name = "mnuTools_GenerateModifyXTSTTestFile"
        Me.mnuTools_GenerateModifyXTSTTestFile.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_GenerateModifyXTSTTestFile.Text = "&Generate/Modify '.xtst' Test File"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(275, 6)
        '
        'mnuTools_FWUpdate
        '
        Me.mnuTools_FWUpdate.Name = "mnuTools_FWUpdate"
        Me.mnuTools_FWUpdate.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_FWUpdate.Text = "&Firmware Update"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(275, 6)
        '
        'mnuTools_DownloadAndSafeXPC7ConfigFile
        '
        Me.mnuTools_DownloadAndSafeXPC7ConfigFile.Name = "mnuTools_DownloadAndSafeXPC7ConfigFile"
        Me.mnuTools_DownloadAndSafeXPC7ConfigFile.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_DownloadAndSafeXPC7ConfigFile.Text = "D&ownload And Safe '.xpc7'Config File"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(275, 6)
        '
        'mnuTools_DataLogger
        '
        Me.mnuTools_DataLogger.Name = "mnuTools_DataLogger"
        Me.mnuTools_DataLogger.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_DataLogger.Text = "&Data Logger"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(275, 6)
        '
        'mnuTools_InterlockListGenerator
        '
        Me.mnuTools_InterlockListGenerator.DoubleClickEnabled = True
        Me.mnuTools_InterlockListGenerator.Name = "mnuTools_InterlockListGenerator"
        Me.mnuTools_InterlockListGenerator.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_InterlockListGenerator.Text = "&Interlock List Generator"
        '
        'mnuTools_ACU_PARATextFileGenerator
        '
        Me.mnuTools_ACU_PARATextFileGenerator.Name = "mnuTools_ACU_PARATextFileGenerator"
        Me.mnuTools_ACU_PARATextFileGenerator.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_ACU_PARATextFileGenerator.Text = "AC&U_PARA.TXT File Generator"
        '
        'mnuTools_QRCodeGenerator
        '
        Me.mnuTools_QRCodeGenerator.Name = "mnuTools_QRCodeGenerator"
        Me.mnuTools_QRCodeGenerator.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_QRCodeGenerator.Text = "&QR Code Generator"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(275, 6)
        '
        'mnuTools_GPIBInterface
        '
        Me.mnuTools_GPIBInterface.Name = "mnuTools_GPIBInterface"
        Me.mnuTools_GPIBInterface.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_GPIBInterface.Text = "G&PIB Interface"
        '
        'mnuTools_FieldCalibration
        '
        Me.mnuTools_FieldCalibration.Name = "mnuTools_FieldCalibration"
        Me.mnuTools_FieldCalibration.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_FieldCalibration.Text = "F&ield Calibration"
        '
        'mnuTools_DecryptXREPFile
        '
        Me.mnuTools_DecryptXREPFile.Name = "mnuTools_DecryptXREPFile"
        Me.mnuTools_DecryptXREPFile.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_DecryptXREPFile.Text = "Dec&rypt '.xrep' File"
        '
        'mnuTools_ExciteSPIModules
        '
        Me.mnuTools_ExciteSPIModules.Name = "mnuTools_ExciteSPIModules"
        Me.mnuTools_ExciteSPIModules.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_ExciteSPIModules.Text = "Excite SPI Modules"
        '
        'mnuTools_SendFGHexFile
        '
        Me.mnuTools_SendFGHexFile.Name = "mnuTools_SendFGHexFile"
        Me.mnuTools_SendFGHexFile.Size = New System.Drawing.Size(278, 22)
        Me.mnuTools_SendFGHexFile.Text = "Send -> FGHex file"
        Me.mnuTools_SendFGHexFile.Visible = False
        '
        'PathToolStripMenuItem
        '
        Me.PathToolStripMenuItem.Name = "PathToolStripMenuItem"
        Me.PathToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.PathToolStripMenuItem.Text = "Path"
        Me.PathToolStripMenuItem.Visible = False
        '
        'mnuUSB
        '
        Me.mnuUSB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUSB_SearchForUSBDevices, Me.mnuUSBcbo_USBFoundDevicesList, Me.mnuUSB_AutoConnect, Me.mnuUSB_ConnectUSBDevice, Me.mnuUSB_EnableDisableUSBDiagnosticLogFile, Me.mnuUSB_ClearUSBSendingBuffer})
        Me.mnuUSB.Name = "mnuUSB"
        Me.mnuUSB.Size = New System.Drawing.Size(40, 20)
        Me.mnuUSB.Text = "&USB"
        '
        'mnuUSB_SearchForUSBDevices
        '
        Me.mnuUSB_SearchForUSBDevices.Image = CType(resources.GetObject("mnuUSB_SearchForUSBDevices.Image"), System.Drawing.Image)
        Me.mnuUSB_SearchForUSBDevices.Name = "mnuUSB_SearchForUSBDevices"
        Me.mnuUSB_SearchForUSBDevices.Size = New System.Drawing.Size(310, 22)
        Me.mnuUSB_SearchForUSBDevices.Text = "&Search for USB devices"
        '
        'mnuUSBcbo_USBFoundDevicesList
        '
        Me.mnuUSBcbo_USBFoundDevicesList.Name = "mnuUSBcbo_USBFoundDevicesList"
        Me.mnuUSBcbo_USBFoundDevicesList.Size = New System.Drawing.Size(250, 23)
        '
        'mnuUSB_AutoConnect
        '
        Me.mnuUSB_AutoConnect.Checked = True
        Me.mnuUSB_AutoConnect.CheckOnClick = True
        Me.mnuUSB_AutoConnect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuUSB_AutoConnect.Name = "mnuUSB_AutoConnect"
        Me.mnuUSB_AutoConnect.Size = New System.Drawing.Size(310, 22)
        Me.mnuUSB_AutoConnect.Text = "A&utoConnect"
        '
        'mnuUSB_ConnectUSBDevice
        '
        Me.mnuUSB_ConnectUSBDevice.BackColor = System.Drawing.SystemColors.Control
        Me.mnuUSB_ConnectUSBDevice.CheckOnClick = True
        Me.mnuUSB_ConnectUSBDevice.Image = CType(resources.GetObject("mnuUSB_ConnectUSBDevice.Image"), System.Drawing.Image)
        Me.mnuUSB_ConnectUSBDevice.Name = "mnuUSB_ConnectUSBDevice"
        Me.mnuUSB_ConnectUSBDevice.Size = New System.Drawing.Size(310, 22)
        Me.mnuUSB_ConnectUSBDevice.Text = "&No USB Device connected (click to connect)"
        '
        'mnuUSB_EnableDisableUSBDiagnosticLogFile
        '
        Me.mnuUSB_EnableDisableUSBDiagnosticLogFile.CheckOnClick = True
        Me.mnuUSB_EnableDisableUSBDiagnosticLogFile.Name = "mnuUSB_EnableDisableUSBDiagnosticLogFile"
        Me.mnuUSB_EnableDisableUSBDiagnosticLogFile.Size = New System.Drawing.Size(310, 22)
        Me.mnuUSB_EnableDisableUSBDiagnosticLogFile.Text = "&Enable/disable USB diagnostic log file"
        '
        'mnuUSB_ClearUSBSendingBuffer
        '
        Me.mnuUSB_ClearUSBSendingBuffer.Name = "mnuUSB_ClearUSBSendingBuffer"
        Me.mnuUSB_ClearUSBSendingBuffer.Size = New System.Drawing.Size(310, 22)
        Me.mnuUSB_ClearUSBSendingBuffer.Text = "&Clear USB sending buffer"
        '
        'mnuWindows
        '
        Me.mnuWindows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWindows_MinimizeAll, Me.mnuWindows_NormalizeAll, Me.mnuWindows_RearrangeAll})
        Me.mnuWindows.Name = "mnuWindows"
        Me.mnuWindows.Size = New System.Drawing.Size(68, 20)
        Me.mnuWindows.Text = "&Windows"
        '
        'mnuWindows_MinimizeAll
        '
        Me.mnuWindows_MinimizeAll.Name = "mnuWindows_MinimizeAll"
        Me.mnuWindows_MinimizeAll.Size = New System.Drawing.Size(143, 22)
        Me.mnuWindows_MinimizeAll.Text = "&Minimize all"
        '
        'mnuWindows_NormalizeAll
        '
        Me.mnuWindows_NormalizeAll.Name = "mnuWindows_NormalizeAll"
        Me.mnuWindows_NormalizeAll.Size = New System.Drawing.Size(143, 22)
        Me.mnuWindows_NormalizeAll.Text = "&Normalize all"
        '
        'mnuWindows_RearrangeAll
        '
        Me.mnuWindows_RearrangeAll.Name = "mnuWindows_RearrangeAll"
        Me.mnuWindows_RearrangeAll.Size = New System.Drawing.Size(143, 22)
        Me.mnuWindows_RearrangeAll.Text = "&Rearrange all"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp_SupportedModules, Me.mnu_HelpInfo, Me.mnuHelp_AskForHelp, Me.mnuHelp_CheckForUpdates})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelp_SupportedModules
        '
        Me.mnuHelp_SupportedModules.Name = "mnuHelp_SupportedModules"
        Me.mnuHelp_SupportedModules.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelp_SupportedModules.Text = "&Supported Modules"
        '
        'mnu_HelpInfo
        '
        Me.mnu_HelpInfo.Name = "mnu_HelpInfo"
        Me.mnu_HelpInfo.Size = New System.Drawing.Size(178, 22)
        Me.mnu_HelpInfo.Text = "&Info"
        '
        'mnuHelp_AskForHelp
        '
        Me.mnuHelp_AskForHelp.Image = CType(resources.GetObject("mnuHelp_AskForHelp.Image"), System.Drawing.Image)
        Me.mnuHelp_AskForHelp.Name = "mnuHelp_AskForHelp"
        Me.mnuHelp_AskForHelp.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelp_AskForHelp.Text = "&Ask For Help"
        '
        'mnuHelp_CheckForUpdates
        '
        Me.mnuHelp_CheckForUpdates.Name = "mnuHelp_CheckForUpdates"
        Me.mnuHelp_CheckForUpdates.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelp_CheckForUpdates.Text = "&Check For Updates"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_PCA_MFU_USBCommunicationStatus, Me.lbl_AutoSaveStatus, Me.lbl_SystemCulture})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 517)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(869, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'lbl_PCA_MFU_USBCommunicationStatus
        '
        Me.lbl_PCA_MFU_USBCommunicationStatus.Name = "lbl_PCA_MFU_USBCommunicationStatus"
        Me.lbl_PCA_MFU_USBCommunicationStatus.Size = New System.Drawing.Size(205, 17)
        Me.lbl_PCA_MFU_USBCommunicationStatus.Text = "PCA_MFU_USBCommunicationStatus"
        Me.lbl_PCA_MFU_USBCommunicationStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_AutoSaveStatus
        '
        Me.lbl_AutoSaveStatus.Name = "lbl_AutoSaveStatus"
        Me.lbl_AutoSaveStatus.Size = New System.Drawing.Size(88, 17)
        Me.lbl_AutoSaveStatus.Text = "AutoSave = Off"
        '
        'lbl_SystemCulture
        '
        Me.lbl_SystemCulture.Name = "lbl_SystemCulture"
        Me.lbl_SystemCulture.Size = New System.Drawing.Size(84, 17)
        Me.lbl_SystemCulture.Text = "SystemCulture"
        '
        'BackGroundWorker
        '
        Me.BackGroundWorker.WorkerReportsProgress = True
        Me.BackGroundWorker.WorkerSupportsCancellation = True
        '
        'ToolStripForMenuShortcuts
        '
        Me.ToolStripForMenuShortcuts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_ToolStripForMenuShortcutsFileNew, Me.btn_ToolStripForMenuShortcutsOpenFile, Me.btn_ToolStripForMenuShortcutsSaveFile, Me.DruckenToolStripButton, Me.toolStripSeparator, Me.AusschneidenToolStripButton, Me.KopierenToolStripButton, Me.EinfügenToolStripButton, Me.toolStripSeparator1, Me.HilfeToolStripButton, Me.ToolStripSeparator2, Me.btn_WriteToRAM, Me.btn_WriteToFlash, Me.btn_AutoConf, Me.btn_WR_IntTxt_ToFlash, Me.ToolStripButton1})
        Me.ToolStripForMenuShortcuts.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripForMenuShortcuts.Name = "ToolStripForMenuShortcuts"
        Me.ToolStripForMenuShortcuts.Size = New System.Drawing.Size(869, 25)
        Me.ToolStripForMenuShortcuts.TabIndex = 14
        Me.ToolStripForMenuShortcuts.Text = "ToolStripForMenuShortcuts"
        '
        'btn_ToolStripForMenuShortcutsFileNew
        '
        Me.btn_ToolStripForMenuShortcutsFileNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_ToolStripForMenuShortcutsFileNew.Image = CType(resources.GetObject("btn_ToolStripForMenuShortcutsFileNew.Image"), System.Drawing.Image)
        Me.btn_ToolStripForMenuShortcutsFileNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_ToolStripForMenuShortcutsFileNew.Name = "btn_ToolStripForMenuShortcutsFileNew"
        Me.btn_ToolStripForMenuShortcutsFileNew.Size = New System.Drawing.Size(23, 22)
        Me.btn_ToolStripForMenuShortcutsFileNew.Text = "&Neu"
        '
        'btn_ToolStripForMenuShortcutsOpenFile
        '
        Me.btn_ToolStripForMenuShortcutsOpenFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_ToolStripForMenuShortcutsOpenFile.Image = CType(resources.GetObject("btn_ToolStripForMenuShortcutsOpenFile.Image"), System.Drawing.Image)
        Me.btn_ToolStripForMenuShortcutsOpenFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_ToolStripForMenuShortcutsOpenFile.Name = "btn_ToolStripForMenuShortcutsOpenFile"
        Me.btn_ToolStripForMenuShortcutsOpenFile.Size = New System.Drawing.Size(23, 22)
        Me.btn_ToolStripForMenuShortcutsOpenFile.Text = "Ö&ffnen"
        Me.btn_ToolStripForMenuShortcutsOpenFile.ToolTipText = "Open PCA configuartion file"
        '
        'btn_ToolStripForMenuShortcutsSaveFile
        '
        Me.btn_ToolStripForMenuShortcutsSaveFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_ToolStripForMenuShortcutsSaveFile.Image = CType(resources.GetObject("btn_ToolStripForMenuShortcutsSaveFile.Image"), System.Drawing.Image)
        Me.btn_ToolStripForMenuShortcutsSaveFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_ToolStripForMenuShortcutsSaveFile.Name = "btn_ToolStripForMenuShortcutsSaveFile"
        Me.btn_ToolStripForMenuShortcutsSaveFile.Size = New System.Drawing.Size(23, 22)
        Me.btn_ToolStripForMenuShortcutsSaveFile.Text = "&Speichern"
        Me.btn_ToolStripForMenuShortcutsSaveFile.ToolTipText = "Save PCA configuration file"
        '
        'DruckenToolStripButton
        '
        Me.DruckenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DruckenToolStripButton.Enabled = False
        Me.DruckenToolStripButton.Image = CType(resources.GetObject("DruckenToolStripButton.Image"), System.Drawing.Image)
        Me.DruckenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DruckenToolStripButton.Name = "DruckenToolStripButton"
        Me.DruckenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.DruckenToolStripButton.Text = "&Drucken"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'AusschneidenToolStripButton
        '
        Me.AusschneidenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AusschneidenToolStripButton.Enabled = False
        Me.AusschneidenToolStripButton.Image = CType(resources.GetObject("AusschneidenToolStripButton.Image"), System.Drawing.Image)
        Me.AusschneidenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AusschneidenToolStripButton.Name = "AusschneidenToolStripButton"
        Me.AusschneidenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AusschneidenToolStripButton.Text = "&Ausschneiden"
        '
        'KopierenToolStripButton
        '
        Me.KopierenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.KopierenToolStripButton.Enabled = False
        Me.KopierenToolStripButton.Image = CType(resources.GetObject("KopierenToolStripButton.Image"), System.Drawing.Image)
        Me.KopierenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.KopierenToolStripButton.Name = "KopierenToolStripButton"
        Me.KopierenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.KopierenToolStripButton.Text = "&Kopieren"
        '
        'EinfügenToolStripButton
        '
        Me.EinfügenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EinfügenToolStripButton.Enabled = False
        Me.EinfügenToolStripButton.Image = CType(resources.GetObject("EinfügenToolStripButton.Image"), System.Drawing.Image)
        Me.EinfügenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EinfügenToolStripButton.Name = "EinfügenToolStripButton"
        Me.EinfügenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EinfügenToolStripButton.Text = "&Einfügen"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HilfeToolStripButton
        '
        Me.HilfeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HilfeToolStripButton.Enabled = False
        Me.HilfeToolStripButton.Image = CType(resources.GetObject("HilfeToolStripButton.Image"), System.Drawing.Image)
        Me.HilfeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HilfeToolStripButton.Name = "HilfeToolStripButton"
        Me.HilfeToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HilfeToolStripButton.Text = "Hi&lfe"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btn_WriteToRAM
        '
        Me.btn_WriteToRAM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_WriteToRAM.Enabled = False
        Me.btn_WriteToRAM.Image = CType(resources.GetObject("btn_WriteToRAM.Image"), System.Drawing.Image)
        Me.btn_WriteToRAM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_WriteToRAM.Name = "btn_WriteToRAM"
        Me.btn_WriteToRAM.Size = New System.Drawing.Size(23, 22)
        Me.btn_WriteToRAM.Text = "ToolStripButton1"
        Me.btn_WriteToRAM.ToolTipText = "Write parameters into RAM"
        '
        'btn_WriteToFlash
        '
        Me.btn_WriteToFlash.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_WriteToFlash.Enabled = False
        Me.btn_WriteToFlash.Image = CType(resources.GetObject("btn_WriteToFlash.Image"), System.Drawing.Image)
        Me.btn_WriteToFlash.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_WriteToFlash.Name = "btn_WriteToFlash"
        Me.btn_WriteToFlash.Size = New System.Drawing.Size(23, 22)
        Me.btn_WriteToFlash.Text = "ToolStripButton2"
        Me.btn_WriteToFlash.ToolTipText = "Write parameters into FLASH"
        '
        'btn_AutoConf
        '
        Me.btn_AutoConf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_AutoConf.Image = CType(resources.GetObject("btn_AutoConf.Image"), System.Drawing.Image)
        Me.btn_AutoConf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_AutoConf.Name = "btn_AutoConf"
        Me.btn_AutoConf.Size = New System.Drawing.Size(23, 22)
        Me.btn_AutoConf.Text = "ToolStripButton1"
        Me.btn_AutoConf.ToolTipText = "Read cfg from flash or open the connected module forms when the cfg is not availa" & _
    "ble "
        '
        'btn_WR_IntTxt_ToFlash
        '
        Me.btn_WR_IntTxt_ToFlash.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_WR_IntTxt_ToFlash.Enabled = False
        Me.btn_WR_IntTxt_ToFlash.Image = CType(resources.GetObject("btn_WR_IntTxt_ToFlash.Image"), System.Drawing.Image)
        Me.btn_WR_IntTxt_ToFlash.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_WR_IntTxt_ToFlash.Name = "btn_WR_IntTxt_ToFlash"
        Me.btn_WR_IntTxt_ToFlash.Size = New System.Drawing.Size(23, 22)
        Me.btn_WR_IntTxt_ToFlash.Text = "ToolStripButton1"
        Me.btn_WR_IntTxt_ToFlash.ToolTipText = "Write all  interlock text into FLASH"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.Visible = False
        '
        'ToolStripForModuleDirectAccess
        '
        Me.ToolStripForModuleDirectAccess.Location = New System.Drawing.Point(0, 49)
        Me.ToolStripForModuleDirectAccess.Name = "ToolStripForModuleDirectAccess"
        Me.ToolStripForModuleDirectAccess.Size = New System.Drawing.Size(869, 25)
        Me.ToolStripForModuleDirectAccess.TabIndex = 15
        Me.ToolStripForModuleDirectAccess.Text = "ToolStripForModuleDirectAccess"
        '
        'StatusStrip_OpenedFilenames
        '
        Me.StatusStrip_OpenedFilenames.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_OpenedFiles, Me.lbl_OpenedConfigFileName, Me.lbl_OpenedReportFileName, Me.lbl_OpenedXTSTFileName})
        Me.StatusStrip_OpenedFilenames.Location = New System.Drawing.Point(0, 495)
        Me.StatusStrip_OpenedFilenames.Name = "StatusStrip_OpenedFilenames"
        Me.StatusStrip_OpenedFilenames.Size = New System.Drawing.Size(869, 22)
        Me.StatusStrip_OpenedFilenames.TabIndex = 17
        Me.StatusStrip_OpenedFilenames.Text = "OpenedFilenames"
        '
        'lbl_OpenedFiles
        '
        Me.lbl_OpenedFiles.Name = "lbl_OpenedFiles"
        Me.lbl_OpenedFiles.Size = New System.Drawing.Size(75, 17)
        Me.lbl_OpenedFiles.Text = "Opened Files"
        '
        'lbl_OpenedConfigFileName
        '
        Me.lbl_OpenedConfigFileName.Name = "lbl_OpenedConfigFileName"
        Me.lbl_OpenedConfigFileName.Size = New System.Drawing.Size(78, 17)
        Me.lbl_OpenedConfigFileName.Text = "(XPC7): None"
        '
        'lbl_OpenedReportFileName
        '
        Me.lbl_OpenedReportFileName.Name = "lbl_OpenedReportFileName"
        Me.lbl_OpenedReportFileName.Size = New System.Drawing.Size(80, 17)
        Me.lbl_OpenedReportFileName.Text = "(XREP):  None"
        Me.lbl_OpenedReportFileName.Visible = False
        '
        'lbl_OpenedXTSTFileName
        '
        Me.lbl_OpenedXTSTFileName.Name = "lbl_OpenedXTSTFileName"
        Me.lbl_OpenedXTSTFileName.Size = New System.Drawing.Size(80, 17)
        Me.lbl_OpenedXTSTFileName.Text = "(XTST):  None"
        Me.lbl_OpenedXTSTFileName.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(465, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(337, 31)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "NO OFFICIAL RELEASE"
        Me.Label1.Visible = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(869, 539)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip_OpenedFilenames)
        Me.Controls.Add(Me.ToolStripForModuleDirectAccess)
        Me.Controls.Add(Me.ToolStripForMenuShortcuts)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStripForMenuShortcuts.ResumeLayout(False)
        Me.ToolStripForMenuShortcuts.PerformLayout()
        Me.StatusStrip_OpenedFilenames.ResumeLayout(False)
        Me.StatusStrip_OpenedFilenames.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
