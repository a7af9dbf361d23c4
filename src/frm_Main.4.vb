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
    Private Sub evt_frmXXX_To_frmMain_CloseAndRemoveAllOpenedModuleForms(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_CloseAndRemoveAllOpenedModuleForms, _
                                                                                                                                      frm_StartModuleTest_evts.evt_frmModuleTest_To_frmMain_CloseAndRemoveAllOpenedModuleForms, _
                                                                                                                                      frm_StartPowerConverterTest_evts.evt_frmStartPowerConverterTest_To_frmMain_CloseAndRemoveAllOpenedModuleForms
        ' The setup form, the module test and the power converter test all share this single
        ' handler.
        CloseAndRemoveAllOpenedModuleForms(sender, e)

    End Sub

    Private Sub evt_frmAcceptanceTest_To_frmMain_SaveXPC7As(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_AcceptanceTest_evts.evt_frmAcceptanceTest_To_frmMain_SaveXPC7As
        mnuFileSaveAsFkt()
    End Sub

    Private Sub evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtons(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtons
        frm_Main_FillToolStripForModuleDirectAccessWithButtons(sender, e)
    End Sub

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

    Private Sub evt_frmSetup_To_frmMain_BringToFront(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_Setup_evts.evt_frmSetup_To_frmMain_BringToFront
        Me.BringToFront()
    End Sub

    Private Sub evt_frmSettings_To_frmMain_To_frmSetup_CallUpdateUSIConnection(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_Settings_evts.evt_frmSettings_To_frmMain_To_frmSetup_CallUpdateUSIConnection
        ' The flag is set on this form and on the setup form before the reconnect, so the
        ' reconnect sees the new value.
        bIgnoreConfigVerification = e.bBooleanArg
        frm_Setup_evts.bIgnoreConfigVerification = e.bBooleanArg

        'Read frm_Setup if we have to reconnect to the USI.
        frm_Setup_evts.frm_Setup_UpdateUSIConnection(False)
    End Sub

    Private Sub evt_frmSettings_TO_frmMain_bchkEnableParameterSendingEvenThoughDeviceIsSwitchedOn(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_Settings_evts.evt_frmSettings_TO_frmMain_bchkEnableParameterSendingEvenThoughDeviceIsSwitchedOn
        bEnableParameterSendingEvenThoughDeviceIsSwitchedOn = e.bBooleanArg
    End Sub

    Private Sub evt_frmXTSTEditor_To_frmMain_EnableDisableSaveButtons(ByVal sender As Object, ByVal e As MyGenericEventArgs) Handles frm_XTSTEditor_evts.evt_frmXTSTEditor_To_frmMain_EnableDisableSaveButtons
        btn_ToolStripForMenuShortcutsSaveFile.Enabled = e.bBooleanArg
        menuFile_Save.Enabled = e.bBooleanArg
        mnuFile_SaveAs.Enabled = e.bBooleanArg
    End Sub

    Private Sub evt_frmExciteSPIModules_To_frmMain_EnableDisableSaveButtons(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles frm_ExciteSPIModules_evts.evt_WriteIntoUSBSendBuffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer(sender, e)
    End Sub

#End Region

    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bOldSoftwareVersionHasBeenInstalled As Boolean = False
        Dim bNewSoftwareVersionHasBeenInstalled As Boolean = False

        frm_SplashScreen.Show()

        ChangeCulture()

        Me.Text = "Power Config Advanced Ver.7.9.8 / 04.09.2026"

        'Clear global variables
        ProjectWideVariables.bFT_DeviceOpen = False

        Me.AllowDrop = True

        FormInstances_Init()

        If Not CheckIfFTD2xxDLLisAvailable() Then
            ' Exit Sub skips the rest of Load, so no handlers are added, the timer does not start
            ' and no device is opened.
            mnuFile_ClosePCA_Click(Me, System.EventArgs.Empty)
            Exit Sub
        End If

        MenuFile_RecentFiles_Init()

        mod_Constants.mod_Constants_SetModulDefinition()

        CloseAndRemoveAllOpenedModuleForms(Me, EventArgs.Empty)

        ' Handlers are attached before USBAutoConnect and before the launch file is loaded, so
        ' events those steps raise already reach this form.
        Add_Handlers()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' INITSTUFF
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        FriendGlobal_sApplicationPath = System.AppDomain.CurrentDomain.BaseDirectory()

        ' Cuts the base directory just before the first "bin", which also drops the separator. For
        ' example, "C:\Tools\PCA\bin\Release\" becomes "C:\Tools\PCA". If the base directory
        ' contains no "bin", IndexOf returns -1 and Substring throws.
        FriendGlobal_sApplicationPath = FriendGlobal_sApplicationPath.Substring(0, FriendGlobal_sApplicationPath.IndexOf("bin") - 1)



        'Das hier ist der allgemeine unterstes Pfad zu den xpc7er Dateien.
        ProjectWideVariables.sxxxFile_RootPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\PowerConfigAdvanced\"

        ' The data logger array is initialised before the 100 ms timer is enabled.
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
        ' The setup window is opened before the launch file is loaded, so the file's data arrives
        ' in an already open setup window.
        OpenfrmSetup()


        OpenTheFileWithTheLinkToWhichPCAmayHaveStarted()

    End Sub

    ''' <summary>
    ''' Setting a WithEvents field to Nothing detaches its event handlers.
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

    Private Function CheckIfFTD2xxDLLisAvailable() As Boolean
        Dim msg As String
        Dim title As String

        ' The D2XX library is checked before any FT_ call is made.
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

    Private Sub MenuFile_RecentFiles_Init()
        ' The folder is created first so that recent.dat can be written to it.
        If Not System.IO.Directory.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced") Then
            My.Computer.FileSystem.CreateDirectory(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced")
        End If

        ProjectWideVariables.sRecentItemsFile_PathAndName = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced\recent.dat"

        mnuRecentFilesUpdateEntries()

    End Sub

    Private Sub OpenTheFileWithTheLinkToWhichPCAmayHaveStarted()
        Dim Path As String
        Dim bOK As Boolean = False


        'not to run on splash screen
        If My.Application.CommandLineArgs.Count > 0 Then

            ' Only the first argument is used. An extension not listed below is ignored without a
            ' message.
            Path = My.Application.CommandLineArgs(0)
            Select Case System.IO.Path.GetExtension(Path).ToLower
                Case ".xpc3", ".xpc7", ".xbak"
                    ' The launch file is flagged the same way as a dropped file before it is
                    ' loaded.
                    FriendGlobal_DragAndDrop = True
                    bOK = mod_XMLFileHandling.mod_XMLHandling_LoadXPC7File(Path)

                Case ".xrep"
                    FriendGlobal_DragAndDrop = True
                    bOK = mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(Path)

                    'Wenn wir scho eine XREP Datei öffnen, und auch den die Powerkonverter 
                    'mit Test-Akzeptanztest zufrieden sind, dann starte automatisch
                    'die Überpüfung der Produkteigenschaften.
                    If bOK Then
                        ' The acceptance test starts only when the XREP file loaded successfully.
                        mnuTools_StartPowerConverterAcceptanceTest_Click(Me, EventArgs.Empty)
                    End If
            End Select

        End If

    End Sub

    Private Sub OpenfrmSetup()

        ' A new setup form is created only when none is open, so a form the user closed gets
        ' reopened.
        If mod_Functions.mod_Functions_FormIsOpened("frm_Setup") = False Then
            'Setup-Formular ist noch nciht geöffnet oder wurde vom Benutzer geschlossen daher
            'neues erstellen. Daten kommen dann über die XPC3-Daten
            frm_Setup_evts = New frm_Setup With {.MdiParent = Me, .Text = "Setup", .Name = "frm_Setup"}
            frm_Setup_evts.Show()
        End If

        ' This runs whether the form was just created or already open.
        GenericPCAClass.Class_Forms_BringFormToFront("frm_Setup")

    End Sub


#Region " MDI-Stuff "

    ''' <summary>
    ''' Shown fires only after Load has finished, so this flag marks the end of startup.
    ''' </summary>
    Private Sub FormShownForTheFirstTime() Handles Me.Shown
        bFormCompletelyLoaded = True
    End Sub

    Private Sub MDIControlPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        'Draw background image
        Dim BackgroundFormImage As Image

        ' The resource name must match the assembly's default namespace and the embedded file
        ' name. The image is read again on every paint.
        BackgroundFormImage = Bitmap.FromStream(Me.GetType().Assembly.GetManifestResourceStream("Power_Config_Advanced.PCA7BackGroundLogo.gif"))

        'Default location
        Dim ptX As Integer = 0
        Dim ptY As Integer = 0

        'Calculate background image center position
        If (BackgroundFormImage.Height < Me.Height) Then
            ' "/" yields a Double and CType rounds it to even. For example, a client height of 601
            ' and an image height of 200 give 200.5, which becomes ptY 200.
            ptY = CType((Me.ClientSize.Height - BackgroundFormImage.Height) / 2, Integer)
        End If

        If (BackgroundFormImage.Width < Me.Width) Then
            ptX = CType((Me.ClientSize.Width - BackgroundFormImage.Width) / 2, Integer)
        End If

        'Draw background image
        e.Graphics.DrawImage(Bitmap.FromStream(Me.GetType().Assembly.GetManifestResourceStream("Power_Config_Advanced.PCA7BackGroundLogo.gif")), ptX, ptY)
    End Sub

    Private Sub MDIControlResize(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The whole client area is invalidated on resize, because the centred logo moves and would
        ' otherwise leave old copies in areas that are not repainted.
        Dim mdi As MdiClient = CType(sender, MdiClient)
        'Refresh
        mdi.Invalidate()
    End Sub

#End Region

    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any nonzero count of unsaved changes counts as True here.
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
                ' Cancelling keeps the application running and skips closing the USB device and
                ' removing the handlers.
                e.Cancel = True
                Exit Sub
            ElseIf ans = DialogResult.Yes Then
                ' On Yes the file is saved and closing continues. On No closing continues without
                ' saving.
                menuFileSave_Click(Me, EventArgs.Empty)
            End If
        End If

        ' bFT_DeviceOpen is cleared at the start of Load, so FT_Close runs only on a handle that
        ' was actually opened.
        If ProjectWideVariables.bFT_DeviceOpen Then
            FT_Status = FT_Close(FT_Handle)
        End If

        ' CancelAsync only requests a stop, and the worker has to check CancellationPending
        ' itself. It throws InvalidOperationException unless WorkerSupportsCancellation is True.
        BackGroundWorker.CancelAsync()

        Remove_Handlers()

        ' This is set last, after the device is closed and the handlers are removed.
        ProjectWideVariables.bApplicationIsTerminated = True
    End Sub

    ''' <summary>
    ''' These are module-level events, so each AddHandler here needs a matching RemoveHandler with
    ''' the same AddressOf in Remove_Handlers. A handler left attached keeps this form referenced
    ''' and still called.
    ''' </summary>
    Private Sub Add_Handlers()
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        AddHandler mod_Events.evt_modEvents_To_frmMain_WriteIntoUSBSendBuffer, AddressOf frm_Main_WriteIntoUSBSendBuffer

        'MDI
        For Each mdi As Control In Me.Controls
            ' Only the first MdiClient found gets the background color and the paint and resize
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
