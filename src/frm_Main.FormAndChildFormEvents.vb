' Runs the main MDI window of the configuration tool: start-up, shutdown, help menus, the module
' direct-access tool strip and sending module parameters to the connected device. Load sets a
' fixed culture, checks for the D2XX driver, loads tables and files, registers the module-level
' event handlers, connects over USB and opens the setup form, in that order. Child forms and
' modules reach this form through events that toggle its buttons or call its methods.
' SendParameters asks the device for its CPU status over USB and then lets each selected module
' form send its own configuration. FormClosing undoes what Load set up.
Namespace Power_Config_Advanced
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

#Region " (EventDeclarations) "

#Region " Variables "
#End Region


    '------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------

#Region " EventHandlersFromChildForms "
    ''' <summary>
    ''' One handler serves the same request from three child forms, so setup, module test and power
    ''' converter test all close the module forms the same way.
    ''' </summary>
    Private Sub evt_frmXXX_To_frmMain_CloseAndRemoveAllOpenedModuleForms(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_CloseAndRemoveAllOpenedModuleForms, _
                                                                                                                                      frm_StartModuleTest_evts.evt_frmModuleTest_To_frmMain_CloseAndRemoveAllOpenedModuleForms, _
                                                                                                                                      frm_StartPowerConverterTest_evts.evt_frmStartPowerConverterTest_To_frmMain_CloseAndRemoveAllOpenedModuleForms
        ' The sender and arguments of the child form are passed on unchanged.
        CloseAndRemoveAllOpenedModuleForms(sender, e)

    End Sub

    ''' <summary>
    ''' The event arguments are not used; the child form only triggers the normal "Save As" of the
    ''' main menu.
    ''' </summary>
    Private Sub evt_frmAcceptanceTest_To_frmMain_SaveXPC7As(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_AcceptanceTest_evts.evt_frmAcceptanceTest_To_frmMain_SaveXPC7As
        mnuFileSaveAsFkt()
    End Sub

    ''' <summary>
    ''' Lets the setup form rebuild the direct-access tool strip after it has opened or closed
    ''' module forms.
    ''' </summary>
    Private Sub evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtons(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtons
        frm_Main_FillToolStripForModuleDirectAccessWithButtons(sender, e)
    End Sub

    ''' <summary>
    ''' In this handler and the next three, the setup form decides whether a write button of the
    ''' main form can be used, and bBooleanArg carries that decision.
    ''' </summary>
    Private Sub evt_frmSetup_To_frmMain_btnWriteToFlashEnabled(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_btnWriteToFlashEnabled
        btn_WriteToFlash.Enabled = e.bBooleanArg
    End Sub

    Private Sub evt_frmSetup_To_frmMain_btnWriteToRAMEnabled(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_btnWriteToRAMEnabled
        btn_WriteToRAM.Enabled = e.bBooleanArg
    End Sub

    Private Sub evt_frmSetup_To_frmMain_btnWRIntTxtToFlashEnabled(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_btnWRIntTxtToFlashEnabled
        btn_WR_IntTxt_ToFlash.Enabled = e.bBooleanArg
    End Sub

    Private Sub evt_frmSetup_To_frmMain_btnAutoConfEnabled(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_btn_AutoConf_Enable
        btn_AutoConf.Enabled = e.bBooleanArg
    End Sub

    ''' <summary>
    ''' Only the main form is brought to the front; the setup form itself is not touched.
    ''' </summary>
    Private Sub evt_frmSetup_To_frmMain_BringToFront(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_BringToFront
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' The flag goes to both this form and the setup form before the reconnect, so that
    ''' frm_Setup_UpdateUSIConnection already reads the new value.
    ''' </summary>
    Private Sub evt_frmSettings_To_frmMain_To_frmSetup_CallUpdateUSIConnection(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_Settings_evts.evt_frmSettings_To_frmMain_To_frmSetup_CallUpdateUSIConnection
        bIgnoreConfigVerification = e.bBooleanArg
        frm_Setup_evts.bIgnoreConfigVerification = e.bBooleanArg

        'Read frm_Setup if we have to reconnect to the USI.
        frm_Setup_evts.frm_Setup_UpdateUSIConnection(False)
    End Sub

    ''' <summary>
    ''' Stored here and read by SendParameters, which skips the CPU status (FSP242) check while this
    ''' flag is set.
    ''' </summary>
    Private Sub evt_frmSettings_TO_frmMain_bchkEnableParameterSendingEvenThoughDeviceIsSwitchedOn(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_Settings_evts.evt_frmSettings_TO_frmMain_bchkEnableParameterSendingEvenThoughDeviceIsSwitchedOn
        bEnableParameterSendingEvenThoughDeviceIsSwitchedOn = e.bBooleanArg
    End Sub

    ''' <summary>
    ''' The toolbar save button and both save menu items are switched together, so they can never
    ''' disagree.
    ''' </summary>
    Private Sub evt_frmXTSTEditor_To_frmMain_EnableDisableSaveButtons(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_XTSTEditor_evts.evt_frmXTSTEditor_To_frmMain_EnableDisableSaveButtons
        btn_ToolStripForMenuShortcutsSaveFile.Enabled = e.bBooleanArg
        menuFile_Save.Enabled = e.bBooleanArg
        mnuFile_SaveAs.Enabled = e.bBooleanArg
    End Sub

    ''' <summary>
    ''' Passes the USB send request of the SPI excite form on to mod_Events with the original sender
    ''' and USICommunication arguments.
    ''' </summary>
    Private Sub evt_frmExciteSPIModules_To_frmMain_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles frm_ExciteSPIModules_evts.evt_WriteIntoUSBSendBuffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' The order of the steps below matters: the culture is set before anything reads or writes
    ''' numbers, the driver check can end start-up early, and the application path is found before
    ''' the logbook file is loaded from it.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bOldSoftwareVersionHasBeenInstalled As Boolean = False
        Dim bNewSoftwareVersionHasBeenInstalled As Boolean = False

        ' The splash screen is shown first, so that it stays visible while the slow start-up below
        ' runs.
        frm_SplashScreen.Show()

        ChangeCulture()

        Me.Text = "Power Config Advanced Ver.7.9.8 / 04.09.2026"

        'Clear global variables
        ProjectWideVariables.bFT_DeviceOpen = False

        Me.AllowDrop = True

        ' Setting the WithEvents variables to Nothing detaches any Handles clauses until the child
        ' forms are created again.
        FormInstances_Init()

        ' Without the D2XX driver the program is closed through the normal close menu handler, and
        ' Exit Sub makes sure that none of the later start-up steps run.
        If Not CheckIfFTD2xxDLLisAvailable() Then
            mnuFile_ClosePCA_Click(Me, System.EventArgs.Empty)
            Exit Sub
        End If

        MenuFile_RecentFiles_Init()

        ' The module definition table must be filled before any module form is opened or listed,
        ' for example in the "Supported Modules" help.
        mod_Constants.mod_Constants_SetModulDefinition()

        ' Called with this form as sender, so that start-up begins with no module forms open.
        CloseAndRemoveAllOpenedModuleForms(Me, EventArgs.Empty)

        ' The handlers of the module-level events are registered before USBAutoConnect and file
        ' loading, which may raise those events.
        Add_Handlers()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' INITSTUFF
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        FriendGlobal_sApplicationPath = System.AppDomain.CurrentDomain.BaseDirectory()

        ' Cuts the base directory just before the first "bin", which also drops the separator. For
        ' example, "C:\Tools\PCA\bin\Release\" becomes "C:\Tools\PCA". If the base directory
        ' contains no "bin", only the trailing separator is removed.
        If FriendGlobal_sApplicationPath.IndexOf("bin") > 0 Then
            FriendGlobal_sApplicationPath = FriendGlobal_sApplicationPath.Substring(0, FriendGlobal_sApplicationPath.IndexOf("bin") - 1)
        Else
            FriendGlobal_sApplicationPath = FriendGlobal_sApplicationPath.TrimEnd("\"c)
        End If



        'Das hier ist der allgemeine unterstes Pfad zu den xpc7er Dateien.
        ProjectWideVariables.sxxxFile_RootPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\PowerConfigAdvanced\"

        mod_Functions.mod_Functions_InitDataLoggerArray()
        '------------------------------------------
        ' Init Register LogBook
        mod_XMLFileHandling.mod_XMLHandling_LoadLogbookIniFile(FriendGlobal_sApplicationPath & "\IniFiles\LogbookIni.xml")
        '------------------------------------------

        'Ab hier darf der Timer 100ms laufen lassen
        Me.Timer100ms.Enabled = True


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' INITSTUFF
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


        'Jeden mal nach dem Starten überprüfen, ob sich ein beliebiger USCI, sei es AIP/IID, KSW oder ZTI-Box,
        'am PC angeschlossen ist. Wenn ja, kann dieser automatisch gedownloaded werden.

        USBAutoConnect()
        ' The setup form is opened after the USB auto-connect, so that it starts with the
        ' connection that has just been made.
        OpenfrmSetup()


        ' A file given on the command line is loaded last, when the setup form and the handlers
        ' are already in place.
        OpenTheFileWithTheLinkToWhichPCAmayHaveStarted()

    End Sub

    ''' <summary>
    ''' Covers every child form reference this form holds, so that after start-up each child form
    ''' has to be created again before it is used.
    ''' </summary>
    Private Sub FormInstances_Init()
        frm_StartPowerConverterTest_evts = Nothing
        frm_StartModuleTest_evts = Nothing
        frm_AcceptanceTest_evts = Nothing
        frm_Setup_evts = Nothing
        frm_Settings_evts = Nothing
        frm_XTSTEditor_evts = Nothing
        frm_QR_CodeGen_evts = Nothing
        frm_GPIBInterface_evts = Nothing
        frm_FieldCalibration_evts = Nothing
        frm_ExciteSPIModules_evts = Nothing
        frm_DecryptXREPFile_evts = Nothing
        frm_FirmwareUpdate_evts = Nothing
        frm_DataLogger_evts = Nothing
        frm_MainProgressBar_evts = Nothing
    End Sub

    ''' <summary>
    ''' Returns False after the user has seen the error message; the caller then ends the program.
    ''' </summary>
    Private Function CheckIfFTD2xxDLLisAvailable() As Boolean
        Dim msg As String
        Dim title As String

        ' Only the presence of the DLL is checked here; whether a device is connected is found out
        ' later by USBAutoConnect.
        If mod_Functions.IsDLLAvailable("ftd2xx.dll") = False Then
            msg = "PCA is unable to find the necessary D2XX driver on this computer." + vbCrLf + vbCrLf
            msg = msg + "Solution to the problem:" + vbCrLf
            msg = msg + "If the necessary driver is already installed, please connect the computer to an MFU for the first time." + vbCrLf
            msg = msg + "If not, please download the driver from the FTDI website, install it and restart PCA." + vbCrLf + vbCrLf
            msg = msg + "PCA is now terminated"

            title = "Unable to find the necessary D2XX driver"

            ShowMessage.ShowMessage.ShowMsg(msg, ShowMessage.ShowMsgImage.Error, title, "Microsoft Sans Serif", 8)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The PowerConfigAdvanced folder under the local application data is created when it is
    ''' missing, so that the recent-files list always has a folder it can be written to.
    ''' </summary>
    Private Sub MenuFile_RecentFiles_Init()
        If Not System.IO.Directory.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced") Then
            My.Computer.FileSystem.CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced")
        End If

        ProjectWideVariables.sRecentItemsFile_PathAndName = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced\recent.dat"

        ' The recent-files menu is built from the file just set above, so the path has to be
        ' assigned first.
        mnuRecentFilesUpdateEntries()

    End Sub

    ''' <summary>
    ''' Only the first command-line argument is used. Files with an extension other than the four
    ''' below are ignored without a message, and bOK is then left False.
    ''' </summary>
    Private Sub OpenTheFileWithTheLinkToWhichPCAmayHaveStarted()
        Dim Path As String
        Dim bOK As Boolean = False


        'not to run on splash screen
        If My.Application.CommandLineArgs.Count > 0 Then

            Path = My.Application.CommandLineArgs(0)
            ' The extension is compared in lower case, so "Setup.XPC7" is loaded the same way as
            ' "setup.xpc7".
            Select Case System.IO.Path.GetExtension(Path).ToLower
                Case ".xpc3", ".xpc7", ".xbak"
                    ' The flag is set before the loader is called, so the file is loaded the same
                    ' way as a dropped file.
                    FriendGlobal_DragAndDrop = True
                    bOK = mod_XMLFileHandling.mod_XMLHandling_LoadXPC7File(Path)

                Case ".xrep"
                    FriendGlobal_DragAndDrop = True
                    bOK = mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(Path)

                    'Wenn wir scho eine XREP Datei öffnen, und auch den die Powerkonverter 
                    'mit Test-Akzeptanztest zufrieden sind, dann starte automatisch
                    'die Überpüfung der Produkteigenschaften.
                    If bOK Then
                        ' Runs only when the XREP file loaded without error, and calls the handler
                        ' of the Tools menu item just as a click would.
                        mnuTools_StartPowerConverterAcceptanceTest_Click(Me, EventArgs.Empty)
                    End If
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Creates the setup form only when no form named "frm_Setup" is open. The Name set here is
    ''' what lets the check find the form on later calls.
    ''' </summary>
    Private Sub OpenfrmSetup()

        If mod_Functions.mod_Functions_FormIsOpened("frm_Setup") = False Then
            'Setup-Formular ist noch nciht geöffnet oder wurde vom Benutzer geschlossen daher
            'neues erstellen. Daten kommen dann über die XPC3-Daten
            frm_Setup_evts = New frm_Setup With {.MdiParent = Me, .Text = "Setup", .Name = "frm_Setup"}
            ' Assigning the new form to the WithEvents variable hooks up the Handles clauses of
            ' the setup events in this file.
            frm_Setup_evts.Show()
        End If

        ' Runs whether the form was just created or was already open, so the setup form always
        ' ends up in front.
        GenericPCAClass.Class_Forms_BringFormToFront("frm_Setup")

    End Sub


#Region " MDI-Stuff "

    ''' <summary>
    ''' Shown is raised only once, after Load has finished and the form is first displayed, so the
    ''' flag means that start-up is over.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        bFormCompletelyLoaded = True
    End Sub

    Private Sub MDIControlPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        'Draw background image
        Dim BackgroundFormImage As Image

        ' The embedded logo is read again on every paint, and the Using block closes the stream
        ' when the paint is done.
        Using ResourceStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("Power_Config_Advanced.PCA7BackGroundLogo.gif")
        BackgroundFormImage = Bitmap.FromStream(ResourceStream)

        'Default location
        Dim ptX As Integer = 0
        Dim ptY As Integer = 0

        'Calculate background image center position
        If (BackgroundFormImage.Height < Me.Height) Then
            ' CType rounds the Double to the nearest even integer. With a client height of 601 and
            ' an image height of 200, (601 - 200) / 2 = 200.5 becomes 200; with 600 the result is
            ' exactly 200.
            ptY = CType((Me.ClientSize.Height - BackgroundFormImage.Height) / 2, Integer)
        End If

        If (BackgroundFormImage.Width < Me.Width) Then
            ptX = CType((Me.ClientSize.Width - BackgroundFormImage.Width) / 2, Integer)
        End If

        'Draw background image
        e.Graphics.DrawImage(BackgroundFormImage, ptX, ptY)
        BackgroundFormImage.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' Repaints the whole MDI client after a resize, so that the logo is centred again for the new
    ''' size.
    ''' </summary>
    Private Sub MDIControlResize(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mdi As MdiClient = CType(sender, MdiClient)
        'Refresh
        mdi.Invalidate()
    End Sub

    ''' <summary>
    ''' PCA writes and reads all values with a decimal comma (de-DE), whatever the culture of the PC; the status bar shows
    ''' the culture in use.
    ''' </summary>
    Private Sub ChangeCulture()
        ' Only the culture of the calling thread, the UI thread, is changed here.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("de-DE")
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de-DE")
        lbl_SystemCulture.Text = "Culture: " & System.Threading.Thread.CurrentThread.CurrentCulture.Name
    End Sub

    Private Sub mnuWindows_MinimizeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindows_MinimizeAll.Click
        For Each frmChild As Form In Me.MdiChildren
            frmChild.WindowState = FormWindowState.Minimized
        Next
    End Sub

    Private Sub mnuWindows_NormalizeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindows_NormalizeAll.Click
        For Each frmChild As Form In Me.MdiChildren
            frmChild.WindowState = FormWindowState.Normal
        Next
    End Sub

    Private Sub mnuWindows_RearrangeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindows_RearrangeAll.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub
#End Region

#Region " Help "

    ''' <summary>
    ''' The version of PCA is the one in the title that Load sets.
    ''' </summary>
    Private Sub mnu_HelpInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_HelpInfo.Click
        ShowMessage.ShowMessage.ShowMsg(Me.Text, ShowMessage.ShowMsgImage.Info, "Info", "Microsoft Sans Serif", 8)
    End Sub

    ''' <summary>
    ''' The module types of the module definition table (mod_Constants_SetModulDefinition), entry 0 is no module.
    ''' </summary>
    Private Sub mnuHelp_SupportedModules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_SupportedModules.Click
        ' Starts empty, so a table with only entry 0 gives an empty list.
        Dim sModules As String = String.Empty

        For iIndex As Integer = 1 To FriendGlobal_strctAvailableModulesDefinition.GetUpperBound(0)
            ' Each long description goes on its own line of the message.
            sModules &= FriendGlobal_strctAvailableModulesDefinition(iIndex).sPCADescriptionLong & vbCrLf
        Next
        ShowMessage.ShowMessage.ShowMsg("PCA supports the following modules:", sModules, ShowMessage.ShowMsgImage.Info, ShowMessage.ShowMsgButtons.OK, ShowMessage.ShowMsgDefaultButton.Button1, "Supported Modules")
    End Sub

    Private Sub mnuHelp_AskForHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_AskForHelp.Click
        ShowMessage.ShowMessage.ShowMsg("When asking for help, please give the PCA version (" & Me.Text & "), the configuration file and, for USB problems, a USB diagnostic log file (USB>Enable/disable USB diagnostic log file).", ShowMessage.ShowMsgImage.Info, "Ask For Help", "Microsoft Sans Serif", 8)
    End Sub

    Private Sub mnuHelp_CheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_CheckForUpdates.Click
        ShowMessage.ShowMessage.ShowMsg("This is " & Me.Text & "." & vbCrLf & "PCA does not look for updates itself: compare this version with the latest release you were given.", ShowMessage.ShowMsgImage.Info, "Check For Updates", "Microsoft Sans Serif", 8)
    End Sub

#End Region

#Region " Module direct access and parameters "

    ''' <summary>
    ''' One button for each open module form; a click brings the form to the front. The button's colour shows
    ''' whether the form's configuration is added to the parameters (frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor).
    ''' Named "<USI> <module>" and with the form's name after the tooltip's first line, as the SCM III forms read them.
    ''' </summary>
    Private Sub frm_Main_FillToolStripForModuleDirectAccessWithButtons(ByVal sender As Object, ByVal e As System.EventArgs)
        ' All 12 USI numbers (0 to 11) times 9 module numbers (0 to 8) are scanned, 108 slots in
        ' all, and a button is made only where a form is open.
        Dim frmModule As Form
        Dim btnModule As ToolStripButton

        ' The tool strip is cleared first, so that the buttons of forms which have been closed
        ' since the last call disappear.
        ToolStripForModuleDirectAccess.Items.Clear()
        For iUSINr As Integer = 0 To 11
            For iModuleNr As Integer = 0 To 8
                frmModule = mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr)
                If frmModule IsNot Nothing Then
                    ' The Name is the key that
                    ' frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor builds again: USI
                    ' 3, module 5 gives "03 5". The text shows both numbers in hex, so USI 10,
                    ' module 2 ends in "A2". The Tag keeps the USI number as X and the module
                    ' number as Y for the click handler.
                    btnModule = New ToolStripButton With {.Name = iUSINr.ToString("00") & " " & iModuleNr.ToString(),
                                                          .Text = FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.sPCADescriptionShort & " " & iUSINr.ToString("X") & iModuleNr.ToString("X"),
                                                          .ToolTipText = "Brings the module form to the front." & vbNewLine & frmModule.Name,
                                                          .Tag = New Point(iUSINr, iModuleNr)}
                    AddHandler btnModule.Click, AddressOf ToolStripForModuleDirectAccessButton_Click
                    ToolStripForModuleDirectAccess.Items.Add(btnModule)
                    If TypeOf frmModule Is Ichk_AddConfigurationToParameters Then
                        ' Forms without the check box keep the default button colour.
                        frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(iUSINr, iModuleNr, CType(frmModule, Ichk_AddConfigurationToParameters).pbchk_AddConfigurationToParameters)
                    End If
                End If
            Next
        Next
    End Sub

    Private Sub ToolStripForModuleDirectAccessButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The Tag set when the button was made gives X as the USI number and Y as the module
        ' number.
        Dim ptModule As Point = CType(CType(sender, ToolStripButton).Tag, Point)
        mod_Functions.mod_Functions_OpenSlaveModuleForm(ptModule.X, ptModule.Y, True)
    End Sub

    ''' <summary>
    ''' Called by the module forms when their "add configuration to parameters" check box changes.
    ''' </summary>
    Friend Sub frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal bAddConfigurationToParameters As Boolean)
        ' Builds the key the same way as the fill method does; both formats must stay the same, or
        ' the colour is never applied.
        Dim sButtonName As String = iUSINr.ToString("00") & " " & iModuleNr.ToString()

        ' Nothing happens when no button exists for this slot, for example before the tool strip
        ' has been filled.
        If ToolStripForModuleDirectAccess.Items.ContainsKey(sButtonName) Then
            If bAddConfigurationToParameters Then
                ToolStripForModuleDirectAccess.Items(sButtonName).BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            Else
                ToolStripForModuleDirectAccess.Items(sButtonName).BackColor = mod_Constants.ProjectWideConstants.cColorLightYellow
            End If
        End If
    End Sub

    Private Sub btn_WriteToRAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteToRAM.Click
        ' RAM writing ignores the result; only the FLASH path below goes on after a successful
        ' send.
        SendParameters(False)
    End Sub

    ''' <summary>
    ''' The parameters go into the FLASH, with the interlock texts when the settings say so, and the
    ''' configuration file too when the MFU's Nios software can keep it (FSP251).
    ''' </summary>
    Private Sub btn_WriteToFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteToFlash.Click
        ' The interlock texts and the configuration file are written only when SendParameters has
        ' returned True.
        If SendParameters(True) Then
            If FriendGlobal_bProgrammInterlockTextsAutomaticallyTogetherWithParameters Then
                mod_Functions.mod_Functions_WriteInterlockTextsIntoMFUFlash(False)
            End If
            If ProjectWideVariables.bMFUFSP251IsAvailable Then
                WriteXPC7FileIntoMFUFlash()
            End If
        End If
    End Sub

    Private Sub btn_WR_IntTxt_ToFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WR_IntTxt_ToFlash.Click
        mod_Functions.mod_Functions_WriteInterlockTextsIntoMFUFlash(True)
    End Sub

    ''' <summary>
    ''' Reads the configuration from the MFU flash, or opens the forms of the connected modules (frm_Setup).
    ''' </summary>
    Private Sub btn_AutoConf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AutoConf.Click
        OpenfrmSetup()
        ' OpenfrmSetup runs first, so that frm_Setup_evts holds an open setup form when the call
        ' is made.
        frm_Setup_evts.CreateAnAutomaticConfigurationNoMatterHow()
    End Sub

    ''' <summary>
    ''' Each open module form that implements ISendModuleConfiguration, and adds its configuration to the
    ''' parameters, sends them into RAM or FLASH; while bGeneratingPARATextFile is set they go into the ACU_PARA
    ''' text file instead. The power converter must be off (FSP242) unless the settings allow sending while it is
    ''' on. Returns False when nothing was sent.
    ''' </summary>
    Private Function SendParameters(ByVal bSendParametersToFlash As Boolean) As Boolean
        ' The wait is counted in timer ticks rather than in time, so changing the timer's interval
        ' changes how long the wait lasts.
        Const ciWaitForFSP242ResponseTicks As Integer = 200   'tm_DeadManTimeOutTimer ticks at the system timer's pace (15.6 ms): about 3 s
        Dim lstModuleForms As New List(Of Form)
        Dim frmModule As Form

        ' When only the text file is being generated, no USB connection or device check is needed,
        ' and the sending below still runs.
        If Not ProjectWideVariables.bGeneratingPARATextFile Then
            If Not ProjectWideVariables.bFT_DeviceOpen Then
                ShowMessage.ShowMessage.ShowMsg("There is no USB connection to an MFU.", ShowMessage.ShowMsgImage.Info, "No USB connection", "Microsoft Sans Serif", 8)
                Return False
            End If

            If Not bEnableParameterSendingEvenThoughDeviceIsSwitchedOn Then
                ' The received flag, the wait flag and the counter are reset before the request is
                ' queued, so that an earlier answer cannot count as the answer to this one.
                ProjectWideVariables.bFSP242_CPUStatus_Received = False
                bWaitForResponse = True
                mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP242_CPU_Status", "")
                iDeadManCounter = 0
                tm_DeadManTimeOutTimer.Enabled = True
                ' The loop ends when bWaitForResponse is cleared elsewhere or when iDeadManCounter
                ' reaches 200. DoEvents keeps the message loop running, so that the timer ticks
                ' and the USB answer can be processed while it waits.
                Do While bWaitForResponse And iDeadManCounter < ciWaitForFSP242ResponseTicks
                    Application.DoEvents()
                Loop
                tm_DeadManTimeOutTimer.Enabled = False

                If bWaitForResponse Then
                    ' A wait flag that is still set means the wait timed out; it is cleared here
                    ' so that no wait stays pending.
                    bWaitForResponse = False
                    ShowMessage.ShowMessage.ShowMsg("The MFU did not answer the request for its CPU status (FSP242). No parameters were sent.", ShowMessage.ShowMsgImage.Warning, "No answer from the MFU", "Microsoft Sans Serif", 8)
                    Return False
                End If
                ' The device's answer is read only after the wait above, so this flag belongs to
                ' the request just sent.
                If ProjectWideVariables.bFSP242_CPUStatus_PSU_IsOn Then
                    ShowMessage.ShowMessage.ShowMsg("The power converter is switched on, therefore no parameters can be sent at the moment." & vbCrLf &
                                                    "Turn off the power converter and send the parameters again.",
                                                    ShowMessage.ShowMsgImage.Warning, "PSU is switched ON", "Microsoft Sans Serif", 8)
                    Return False
                End If
            End If
        End If

        ' The same 108 slots as in the tool strip are scanned, and the forms are collected before
        ' anything is sent, so the progress bar knows the total.
        For iUSINr As Integer = 0 To 11
            For iModuleNr As Integer = 0 To 8
                frmModule = mod_Functions.mod_Functions_FormSelect(iUSINr, iModuleNr)
                If TypeOf frmModule Is ISendModuleConfiguration Then
                    ' Forms without the check box are always included; forms with the check box
                    ' are included only when it is ticked. A form with the check box cleared is
                    ' left out.
                    If Not TypeOf frmModule Is Ichk_AddConfigurationToParameters OrElse CType(frmModule, Ichk_AddConfigurationToParameters).pbchk_AddConfigurationToParameters Then
                        lstModuleForms.Add(frmModule)
                    End If
                End If
            Next
        Next

        bProgressBarClosedManually = False
        ' The maximum is the number of forms collected, so with 4 forms the bar reaches 4 after
        ' the last send.
        frm_MainProgressBar_evts = New frm_ProgressBar(New ProgressBarEventArgs(ProgressBarType:=frm_ProgressBar.ProgressBarType.Percentage,
                                                                                sText:="Please wait: sending the parameters",
                                                                                iMax:=lstModuleForms.Count,
                                                                                iCurrentValue:=0,
                                                                                sElementNameOrText:="",
                                                                                bShowWarningBeforeClose:=True,
                                                                                bSuppressBringToFront:=False),
                                                       iTop:=0,
                                                       iLeft:=0)

        ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = True
        ' FLASH mode is set only when FLASH was asked for and no text file is being generated:
        ' FLASH with the text file off gives True, and any text-file run gives False.
        FriendGlobal_bMFUFlashProgrammingActive = bSendParametersToFlash And Not ProjectWideVariables.bGeneratingPARATextFile
        For iFormIndex As Integer = 0 To lstModuleForms.Count - 1
            ' Checked before each form, so a progress bar that was closed or released stops the
            ' sending before the next module.
            If bProgressBarClosedManually Or frm_MainProgressBar_evts Is Nothing Then Exit For
            frm_MainProgressBar_evts.psElementNameOrText = lstModuleForms(iFormIndex).Text
            CType(lstModuleForms(iFormIndex), ISendModuleConfiguration).SendModuleParameters(bSendParametersToFlash)
            ' The value is set after the send, so it counts the forms that are done: 1 after the
            ' first form, up to the total.
            If frm_MainProgressBar_evts IsNot Nothing Then frm_MainProgressBar_evts.piCurrentValue = iFormIndex + 1
        Next
        ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False

        ' The result is False only when the progress bar was closed by hand; the early exits above
        ' return False themselves.
        Return Not bProgressBarClosedManually
    End Function

#End Region

    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The save question is asked only when iUnsavedChanges is set; otherwise closing goes
        ' straight to the cleanup below.
        If ProjectWideVariables.iUnsavedChanges Then
            Dim ans As DialogResult
            ans = ShowMessage.ShowMessage.ShowMsg("Do you want to save the configuration file before closing?", _
                                                                "", _
                                                                ShowMessage.ShowMsgImage.Question, _
                                                                ShowMessage.ShowMsgButtons.YesNoCancel, _
                                                                ShowMessage.ShowMsgDefaultButton.Button3, _
                                                                "Save before closing", _
                                                                "Microsoft Sans Serif", _
                                                                8)

            'DialogResult.Cancel 2
            'DialogResult.No     7
            'DialogResult.Yes    6
            If ans = DialogResult.Cancel Then
                ' Cancelling stops the close and also skips the USB close and the handler removal
                ' below, so the program keeps running unchanged.
                e.Cancel = True
                Exit Sub
            ElseIf ans = DialogResult.Yes Then
                ' Yes saves through the normal save menu handler and then goes on closing; No goes
                ' on closing without saving.
                menuFileSave_Click(Me, EventArgs.Empty)
            End If
        End If

        If ProjectWideVariables.bFT_DeviceOpen Then
            ' The USB device is closed only when it is marked open, so the handle is never closed
            ' when no device was opened.
            FT_Status = FT_Close(FT_Handle)
        End If

        ' CancelAsync only asks the background worker to stop; the form goes on closing without
        ' waiting for it.
        BackGroundWorker.CancelAsync()

        ' Removed here because module-level events would otherwise still point to this form after
        ' it has closed.
        Remove_Handlers()

        ProjectWideVariables.bApplicationIsTerminated = True
    End Sub

    ''' <summary>
    ''' The events of the modules are hooked up by hand because they are not WithEvents fields of
    ''' this form; Remove_Handlers removes each one that is added here.
    ''' </summary>
    Private Sub Add_Handlers()
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf frm_Main_WriteIntoUSBSendBuffer

        'MDI
        For Each mdi As Control In Me.Controls
            ' Only the first MdiClient found gets the background colour and the paint and resize
            ' handlers.
            If TypeOf mdi Is MdiClient Then
                mdi.BackColor = SystemColors.ControlDarkDark
                AddHandler mdi.Paint, AddressOf MDIControlPaint
                AddHandler mdi.SizeChanged, AddressOf MDIControlResize
                Exit For
            End If
        Next

        AddHandler mod_Functions.evt_modFunctions_To_frmMain_mnuToolsAcceptanceTest_Click, AddressOf mnuTools_StartPowerConverterAcceptanceTest_Click

        AddHandler mod_XMLFileHandling.evt_modXMLFileHandling_To_frmMain_CloseAndRemoveAllOpenedModuleForms, AddressOf CloseAndRemoveAllOpenedModuleForms

        AddHandler mod_Functions.evt_modFunctions_To_frmMain_FillToolStripForModuleDirectAccessWithButtons, AddressOf frm_Main_FillToolStripForModuleDirectAccessWithButtons

    End Sub

    ''' <summary>
    ''' Mirrors Add_Handlers; each handler added there has to be removed here with the same
    ''' AddressOf target, or it stays attached.
    ''' </summary>
    Private Sub Remove_Handlers()
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        RemoveHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf frm_Main_WriteIntoUSBSendBuffer


        'MDI
        For Each mdi As Control In Me.Controls
            If TypeOf mdi Is MdiClient Then
                mdi.BackColor = SystemColors.ControlDarkDark
                RemoveHandler mdi.Paint, AddressOf MDIControlPaint
                RemoveHandler mdi.SizeChanged, AddressOf MDIControlResize
                Exit For
            End If
        Next

        RemoveHandler mod_Functions.evt_modFunctions_To_frmMain_mnuToolsAcceptanceTest_Click, AddressOf mnuTools_StartPowerConverterAcceptanceTest_Click
        RemoveHandler mod_XMLFileHandling.evt_modXMLFileHandling_To_frmMain_CloseAndRemoveAllOpenedModuleForms, AddressOf CloseAndRemoveAllOpenedModuleForms
        RemoveHandler mod_Functions.evt_modFunctions_To_frmMain_FillToolStripForModuleDirectAccessWithButtons, AddressOf frm_Main_FillToolStripForModuleDirectAccessWithButtons

    End Sub


#End Region
End Class
End Namespace
