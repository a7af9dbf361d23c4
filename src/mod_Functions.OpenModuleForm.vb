' Opens the window that describes one module at a USI and module position, or brings back the one
' already open for that position. A suffix string is built first from
' FriendGlobal_strctModuleInfo: a debug tag for USI 99, a not-connected note when attribute bit 0
' is clear, or else hardware and firmware releases with their dates. That suffix is added to a new
' form's Name or to an open form's Name and Text. A new form is picked by the module's PCA type
' number and made a minimized MDI child of frm_Main. Before it is shown it gets a Load handler
' that selects every tab of its top-level TabControls. InitBindability moves each tab page's
' controls onto the form and back.
Option Explicit On
Option Strict On

Imports System.Data.Odbc
Imports ZedGraph
Imports NationalInstruments.NI4882
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Constants.enum_PCAModuleTypeNumber
Imports Power_Config_Advanced.mod_ErrMsg
Imports Power_Config_Advanced.mod_Variables
Imports ShowMessage.ShowMessage
Imports Power_Config_Advanced.frm_Power_Config_Wizard


Namespace Power_Config_Advanced
Partial Module mod_Functions

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
#Region "Functions to open and close module forms"
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Friend Function mod_Functions_OpenSlaveModuleForm(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal bBringToFront As Boolean) As Boolean

        ' Every branch below makes this suffix start with " - ". The rename branch relies on that
        ' hyphen to find where the base name ends.
        Dim sConnectedModule As String = ""
        Dim sNewName As String
        Dim sTextCopy As String
        Dim frmRequestedForm As System.Windows.Forms.Form = Nothing
        ' Stays Nothing when the type number is Disabled or unknown. The check before setup uses
        ' this to skip all form work.
        Dim frmCreatedForm As System.Windows.Forms.Form = Nothing

        ' The result stays False for a Disabled or unknown type, and for an already open form when
        ' bBringToFront is False.
        mod_Functions_OpenSlaveModuleForm = False           '---- Initialise the return value of the function
        Dim uiOpFW As UInt32
        Dim sOPFW As String

        ' USI 99 gets a suffix ending in -DEBUG without reading attributes or release data.
        ' FriendGlobal_strctModuleInfo is still indexed with 99 when the form is selected and
        ' named below.
        If iUSINr = 99 Then
            sConnectedModule = " - USI No.:" & iUSINr.ToString("00") _
                & " - Module No.:" & iModuleNr.ToString("00") & " -DEBUG"

        Else

            '---- Check if a module is physically present
            If Not Convert.ToBoolean(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).iAttributes And 1) Then

                ' Bit 0 of iAttributes clear means no module is physically present. The suffix
                ' then says so, and no release fields are read or parsed.
                sConnectedModule = " - USI No.:" & iUSINr.ToString("00") _
                        & " - Module No.:" & iModuleNr.ToString("00") _
                        & " - PCA defined module not connected!"

            Else

                ' The string mod_Functions_StringRight returns from the firmware minor release is
                ' parsed as hexadecimal. It is then written in decimal, padded to two digits. A
                ' value that is not valid hex makes Convert.ToUInt32 throw here.
                uiOpFW = Convert.ToUInt32(mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease, 2), 16)
                sOPFW = uiOpFW.ToString().PadLeft(2, "0"c)

                ' Each release field is a hex string shown as a two-digit decimal: hex "0A" shows
                ' as "10" and "5" as "05". The firmware minor release gives two parts: its first
                ' two characters, so "0A1F" gives "0A" and then "10", and the piece from
                ' mod_Functions_StringRight. Substring(0, 2) needs at least two characters. Dates
                ' are written day.month.year.
                sConnectedModule = " - USI No.:" & iUSINr.ToString("00") _
                            & " - Module No.:" & iModuleNr.ToString("00") _
                            & " - HW:" _
                            & Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMajorRelease, 16).ToString().PadLeft(2, "0"c) _
                            & "." _
                            & Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wHWMinorRelease, 16).ToString().PadLeft(2, "0"c) _
                            & " : " _
                            & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dtHWReleaseDate.ToString("dd.MM.yyyy") _
                            & " - FW:" _
                            & Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMajorRelease, 16).ToString().PadLeft(2, "0"c) _
                            & "." _
                             & Convert.ToUInt32(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease.Substring(0, 2), 16).ToString().PadLeft(2, "0"c) _
                            & "." _
                            & Convert.ToUInt32(mod_Functions_StringRight(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MDS.s_wFWMinorRelease, 2), 16).ToString().PadLeft(2, "0"c) _
                            & " : " _
                            & FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).Connected.dtFWReleaseDate.ToString("dd.MM.yyyy")


            End If

        End If



        ' A new form is built only when no form is reported open for this USI and module number.
        ' Otherwise the open form is renamed and, if asked, restored.
        If Not mod_Functions_FormIsOpened(iUSINr, iModuleNr) Then
            '---------------------------------------------------------------
            '---- The tested form isn't opened, yet. So set up the form
            '---------------------------------------------------------------



            '---- Get the instance of the related form
            Select Case FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber
                ' Disabled has an empty body, so no form is made and no message is shown. The
                ' function returns False, but the tool strip event is still raised.
                Case cPCAModuleType_Disabled
                Case cPCAModuleType_40xDIM_7_0
                    frmCreatedForm = New frm_40xDIM_7_0()

                Case cPCAModuleType_40xDIM_7_1
                    frmCreatedForm = New frm_40xDIM_7_1()

                Case cPCAModuleType_ACM_7_0
                    frmCreatedForm = New frm_ACM_7_0()

                Case cPCAModuleType_ADC24BitsClass1_7_0
                    frmCreatedForm = New frm_ADC_24Bits_Class1_7_0()

                Case cPCAModuleType_ADC24BitsClass2_7_0
                    frmCreatedForm = New frm_ADC_24Bits_Class2_7_0()

                Case cPCAModuleType_ADC24BitsClass2_7_1
                    frmCreatedForm = New frm_ADC_24Bits_Class2_7_1()

                Case cPCAModuleType_ADCII_7_0
                    frmCreatedForm = New frm_ADCII_7_0()

                Case cPCAModuleType_ADCII_7_1
                    frmCreatedForm = New frm_ADCII_7_1()

                Case cPCAModuleType_ADIOM_7_0
                    frmCreatedForm = New frm_ADIOM_7_0()

                Case cPCAModuleType_ADIOMII_7_0
                    frmCreatedForm = New frm_ADIOMII_7_0()

                Case cPCAModuleType_ADIOMII_7_1
                    frmCreatedForm = New frm_ADIOMII_7_1()

                Case cPCAModuleType_ADIOMII_7_2
                    frmCreatedForm = New frm_ADIOMII_7_2()

                Case cPCAModuleType_ADIOMIIPortB
                    frmCreatedForm = New frm_ADIOMIIPortB()

                Case cPCAModuleType_ADIOMIIPortC
                    frmCreatedForm = New frm_ADIOMIIPortC()

                Case cPCAModuleType_AIM_7_0
                    frmCreatedForm = New frm_AIM_7_0()

                Case cPCAModuleType_AIM_7_1
                    frmCreatedForm = New frm_AIM_7_1()

                Case cPCAModuleType_ChromaticitySextupole_7_0
                    frmCreatedForm = New frm_ChromaticitySextupole_7_0()

                Case cPCAModuleType_DDS_7_0
                    frmCreatedForm = New frm_DDS_7_0()

                Case cPCAModuleType_FPGA_QuD_7_0
                    frmCreatedForm = New frm_FPGA_QuD_7_0()

                Case cPCAModuleType_Gamma_t_Jump_7_0
                    frmCreatedForm = New frm_Gamma_t_Jump_7_0()

                Case cPCAModuleType_GE_SIS100
                    frmCreatedForm = New frm_GE_SIS100()

                Case cPCAModuleType_HSDataChannel_7_0
                    frmCreatedForm = New frm_HighSpeedDataChannel_7_0()

                Case cPCAModuleType_ICM_PrimCtrl_7_0
                    frmCreatedForm = New frm_ICM_PrimCtrl_7_0()

                Case cPCAModuleType_ICM_SR_7_0
                    frmCreatedForm = New frm_ICM_SR_7_0()

                Case cPCAModuleType_ICM_SR_7_1
                    frmCreatedForm = New frm_ICM_SR_7_1()

                Case cPCAModuleType_ICM_SR_7_2
                    frmCreatedForm = New frm_ICM_SR_7_2()

                Case cPCAModuleType_ICMIII_7_0
                    frmCreatedForm = New frm_ICMIII_7_0()

                Case cPCAModuleType_ICMIII_7_1
                    frmCreatedForm = New frm_ICMIII_7_1()

                Case cPCAModuleType_ICMIII_7_2
                    frmCreatedForm = New frm_ICMIII_7_2()

                Case cPCAModuleType_ICMIII_7_3
                    frmCreatedForm = New frm_ICMIII_7_3()

                Case cPCAModuleType_ICMIII_7_4
                    frmCreatedForm = New frm_ICMIII_7_4()

                Case cPCAModuleType_ICMIII_7_5
                    frmCreatedForm = New frm_ICMIII_7_5()

                Case cPCAModuleType_ICMIII_7_6
                    frmCreatedForm = New frm_ICMIII_7_6()

                Case cPCAModuleType_MFU_7_0
                    frmCreatedForm = New frm_MFU_7_0()

                Case cPCAModuleType_MFU_7_1
                    frmCreatedForm = New frm_MFU_7_1()

                Case cPCAModuleType_MFU_7_2
                    frmCreatedForm = New frm_MFU_7_2()

                Case cPCAModuleType_MFU_LWL_7_0
                    frmCreatedForm = New frm_MFU_LWL_7_0()

                Case cPCAModuleType_MFU_LWL_7_1
                    frmCreatedForm = New frm_MFU_LWL_7_1()

                Case cPCAModuleType_MFU_SE_7_0
                    frmCreatedForm = New frm_MFU_SE_7_0()

                Case cPCAModuleType_MFU_SE_7_1
                    frmCreatedForm = New frm_MFU_SE_7_1()

                Case cPCAModuleType_MFU_SE_7_2
                    frmCreatedForm = New frm_MFU_SE_7_2()

                Case cPCAModuleType_MFU_SE_7_3
                    frmCreatedForm = New frm_MFU_SE_7_3()

                Case cPCAModuleType_MFU_SE_7_4
                    frmCreatedForm = New frm_MFU_SE_7_4()

                Case cPCAModuleType_MFU_SE_7_5
                    frmCreatedForm = New frm_MFU_SE_7_5()

                Case cPCAModuleType_MFU_SE_7_6
                    frmCreatedForm = New frm_MFU_SE_7_6()

                Case cPCAModuleType_SMM_7_0
                    frmCreatedForm = New frm_MonitoringModule_7_0()

                Case cPCAModuleType_NC_TestFacility_7_1
                    frmCreatedForm = New frm_NC_TestFacility_7_1()

                Case cPCAModuleType_PSMIIPortA_7_0
                    frmCreatedForm = New frm_PSMIIPortA_7_0()

                Case cPCAModuleType_PSMIIPortA_7_1
                    frmCreatedForm = New frm_PSMIIPortA_7_1()

                Case cPCAModuleType_PSMIIPortA_7_2
                    frmCreatedForm = New frm_PSMIIPortA_7_2()

                Case cPCAModuleType_PSMIIPortB
                    frmCreatedForm = New frm_PSMIIPortB()

                Case cPCAModuleType_ResonanceSextupole_7_1
                    frmCreatedForm = New frm_ResonanceSextupole_7_0()

                Case cPCAModuleType_SCMIIPortA
                    frmCreatedForm = New frm_SCMIIPortA()

                Case cPCAModuleType_SCMIIPortB
                    frmCreatedForm = New frm_SCMIIPortB()

                Case cPCAModuleType_SCMIIIPortA_7_0
                    frmCreatedForm = New frm_SCMIIIPortA_7_0()

                Case cPCAModuleType_SCMIIIPortA_7_1
                    frmCreatedForm = New frm_SCMIIIPortA_7_1()

                Case cPCAModuleType_SCMIIIPortA_7_2
                    frmCreatedForm = New frm_SCMIIIPortA_7_2()

                Case cPCAModuleType_SCMIIIPortA_7_3
                    frmCreatedForm = New frm_SCMIIIPortA_7_3()

                Case cPCAModuleType_SCMIIIPortB
                    frmCreatedForm = New frm_SCMIIIPortB()

                Case cPCAModuleType_SER_7_0
                    frmCreatedForm = New frm_SER_7_0()

                Case cPCAModuleType_InjSepta_7_0
                    frmCreatedForm = New frm_SR_InjSeptaPortA_7_0()

                Case cPCAModuleType_InjSepta_7_1
                    frmCreatedForm = New frm_SR_InjSeptaPortA_7_1()

                Case cPCAModuleType_TFT_7_0
                    frmCreatedForm = New frm_TFT_7_0()

                Case cPCAModuleType_TFT_7_1
                    frmCreatedForm = New frm_TFT_7_1()

                Case cPCAModuleType_TS1MU1PortA_7_0
                    frmCreatedForm = New frm_TS1MU1PortA_7_0()

                Case cPCAModuleType_TS1MU1PortA_7_1
                    frmCreatedForm = New frm_TS1MU1PortA_7_1()

                Case cPCAModuleType_TS1MU1PortA_7_2
                    frmCreatedForm = New frm_TS1MU1PortA_7_2()

                Case cPCAModuleType_TS1MU1PortB
                    frmCreatedForm = New frm_TS1MU1PortB()

                Case cPCAModuleType_WICM_7_0
                    frmCreatedForm = New frm_WICM_7_0()

                Case cPCAModuleType_WMEPSU
                    frmCreatedForm = New frm_WMEPSU()

                Case cPCAModuleType_ZFCPortA_7_0
                    frmCreatedForm = New frm_ZFCPortA_7_0()

                Case cPCAModuleType_ZFCPortA_7_1
                    frmCreatedForm = New frm_ZFCPortA_7_1()

                Case cPCAModuleType_ZFCPortA_7_2
                    frmCreatedForm = New frm_ZFCPortA_7_2()

                Case cPCAModuleType_ZFCPortA_7_3
                    frmCreatedForm = New frm_ZFCPortA_7_3()

                Case cPCAModuleType_ZFCPortB
                    frmCreatedForm = New frm_DDS_7_0

                ' Any type number without a case shows an info message. frmCreatedForm stays
                ' Nothing, so nothing is shown and False is returned.
                Case Else
                    '==============================================================================
                    ShowMsg("It is not possible to generate a form that describes the module.", ShowMessage.ShowMsgImage.Info)
                    '==============================================================================
            End Select


            ' The Name below joins two parts. The first is the long description from
            ' FriendGlobal_strctAvailableModulesDefinition, indexed by the same PCA type number.
            ' The second is the suffix. A later rename cuts this Name at its first hyphen.
            If frmCreatedForm IsNot Nothing Then

                '----------------------------------------
                '---- Form setup: Show the created form,-------
                '----------------------------------------

                frmCreatedForm.Name = FriendGlobal_strctAvailableModulesDefinition(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber).sPCADescriptionLong _
                        & sConnectedModule
                frmCreatedForm.WindowState = FormWindowState.Minimized      'Must be set to "minimized" for saving resources
                frmCreatedForm.MdiParent = mod_Functions_FormSelect("frm_Main")     ' a child of the main window, as frm_Setup is
                ' The tab pages are visited as the form loads, so that their user controls are loaded before the form's
                ' Shown routine starts them (Mono raises Shown inside Visible = True, not afterwards).
                AddHandler frmCreatedForm.Load, AddressOf mod_Functions_VisitAllTabPages
                ' Load is raised on the first display, so the tab visiting handler must be
                ' attached before this line. The form is made visible and then shown.
                frmCreatedForm.Visible = True
                frmCreatedForm.Show()

                '----------
                '---- Finished
                '----------
                mod_Functions_OpenSlaveModuleForm = True
            End If


            ' Raised once after every attempt in this branch, whether or not a form was made. This
            ' is the event named for filling frm_Main's direct access tool strip. It is not raised
            ' when an open form is restored.
            RaiseEvent evt_modFunctions_To_frmMain_FillToolStripForModuleDirectAccessWithButtons(Nothing, EventArgs.Empty)

        Else
            '------------------------------------------------------------
            '---- The test form is already opened, so restore the
            '---- opened form and bring it to the front
            '------------------------------------------------------------


            If bBringToFront Then

                '----
                '---- Get the instance of the opened form
                '----
                frmRequestedForm = mod_Functions_FormSelect(iUSINr, iModuleNr)
                '----
                '---- Rename the opened form
                '----
                sNewName = frmRequestedForm.Name.Substring(0, frmRequestedForm.Name.IndexOf("-") - 1)
                ' The new Name keeps the text before the first hyphen, minus the character just
                ' before it, then adds the suffix just built. "ADC Module - USI No.:03 - ..."
                ' gives "ADC Module", then the fresh suffix. A Name whose first character is a
                ' hyphen, or that has none, makes Substring throw.
                mod_Functions_FormSelect(iUSINr, iModuleNr).Name = sNewName & sConnectedModule
                sTextCopy = frmRequestedForm.Text
                ' Only an asterisk at position 0 of the current Text is carried over. "*ADC Module
                ' - ..." becomes "*ADC Module" plus the new suffix. The Name set above never gets
                ' the asterisk.
                Dim indexOfAsterix = sTextCopy.IndexOf("*")
                If (indexOfAsterix = 0) Then
                    sNewName = "*" & sNewName
                End If
                mod_Functions_FormSelect(iUSINr, iModuleNr).Text = sNewName & sConnectedModule
                '----
                '---- Show the opened form and bring it to the front
                '----
                mod_Functions_FormSelect(iUSINr, iModuleNr).WindowState = FormWindowState.Normal
                ' WindowState is set to Normal before BringToFront, so a minimized child is
                ' restored to normal size before it is raised.
                mod_Functions_FormSelect(iUSINr, iModuleNr).BringToFront()
                '----
                '---- Finished
                '----
                mod_Functions_OpenSlaveModuleForm = True
            End If

        End If


    End Function


    ''' <summary>
    ''' Load handler of a module form that mod_Functions_OpenSlaveModuleForm creates: selects every tab once.
    ''' </summary>
    Private Sub mod_Functions_VisitAllTabPages(ByVal sender As Object, ByVal e As EventArgs)
        '---- Goes to the first tab. Necessary for 32bit address and data tab because properties are set true for visible property in debug mode
        For Each ctreeForm As Control In DirectCast(sender, Form).Controls.OfType(Of TabControl)()
            ' Only TabControls placed directly in the form's Controls collection are visited. Tab
            ' controls nested in panels or other containers are not reached.
            Dim tControl As TabControl = DirectCast(ctreeForm, TabControl)
            Dim nrOftab As Integer
            nrOftab = tControl.TabPages.Count

            ' Each page is selected once in order, so a control with three pages goes 0, 1, 2.
            ' Every page has been current before the form's Shown routine runs. With no pages the
            ' loop does nothing.
            For i As Integer = 0 To nrOftab - 1
                tControl.SelectedIndex = i
            Next


            ' Selection returns to the first tab, so the form opens on it whatever the last
            ' visited page was.
            tControl.SelectedIndex = 0
        Next
    End Sub


    ''' <summary>
    ''' Move controls around for binding to take effect
    ''' </summary>
    Private Sub InitBindability(ByVal tc As TabControl)
        ' FindForm walks up the parents of the TabControl. f is used without a check, so the
        ' TabControl must already sit on a form when this is called.
        Dim f = tc.FindForm()
        f.SuspendLayout()
        ' Layout of the form and of each page is suspended while controls move. Each move then
        ' causes no layout pass of its own, and one pass runs on resume.
        For Each tp As TabPage In tc.TabPages
            tp.SuspendLayout()
            ' The collection changes when moving below, so copy it into an array
            For Each ctl In tp.Controls.Cast(Of Control).ToArray()
                ' Adding a control to the form removes it from the page, and adding it back
                ' appends it at the end of the page's list. Moving each control in the original
                ' order leaves the page's order as it began: A,B,C becomes B,C,A, then C,A,B, then
                ' A,B,C.
                f.Controls.Add(ctl) ' Temporarily move to form so the binding wakes up
                tp.Controls.Add(ctl) ' Move back
            Next
            ' Each page resumes layout only after all its controls are back. The form resumes
            ' once, after the last page.
            tp.ResumeLayout()
        Next
        f.ResumeLayout()
    End Sub

#End Region

End Module
End Namespace
