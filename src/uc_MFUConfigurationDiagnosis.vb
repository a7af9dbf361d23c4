Imports System.Text
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Strings
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Public Class uc_MFUConfigurationDiagnosis

#Region "Declarations"

    Private iParentUSINr As Integer = -1
    Private iParentModuleNr As Integer = -1
    Private sParentName As String = String.Empty
    ''' <summary>
    ''' Upper limit for the count of values; the capture buffer holds count + 3 doubles, indices 0
    ''' to count + 2.
    ''' </summary>
    Private Const clMaxIntMemoryReadCount As Long = &H5FFFFF  '6'291'455 decimal
    Private Const cd24Bit22VScaleBiPolar As Double = 0.00000131130226321829929219676364815900 'Constant double to scale the 24Bit data to 22V BiPolar
    Private bParentFormCompletelyLoaded As Boolean = False
    Private bUserControlCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' Identifiers and hex data of the last handled response; DiagReceiveFSPDataFromDecoder
    ''' compares them with the boxes before showing sData.
    ''' </summary>
    Private iUSINr As Integer = 0
    Private iModuleNr As Integer = 0
    Private iFSPNr As Integer = 0
    Private sData As String = String.Empty

#End Region


#Region "Properties"

    ''' <summary>
    ''' −1 means not set; uc_MFUConfigurationDiagnosis_Shown refuses to initialise while it is below
    ''' 0.
    ''' </summary>
    <Description("USI-Nummer des Parent-Moduls"), DefaultValue("-1")> _
    Friend Property piParentUSINr() As Integer
        Get
            Return iParentUSINr
        End Get
        Set(ByVal Value As Integer)
            iParentUSINr = Value
        End Set
    End Property

    <Description("Module-Nummer des Parent-Moduls"), DefaultValue("-1")> _
    Friend Property piParentModuleNr() As Integer
        Get
            Return iParentModuleNr
        End Get
        Set(ByVal Value As Integer)
            iParentModuleNr = Value
        End Set
    End Property

#End Region


    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: LoadThisUserControl_Load
    '
    ' ======================================================================================================================
    ' Wird beim Laden der User-Control ausgeführt
    Private Sub LoadThisUserControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Held True only while the handler is registered; keep any added load steps between the
        ' two assignments.
        ProjectWideVariables.bDoNotSetAsterisk = True

        'Parent name, eigenen Namen kennen > Paren Tab ist die User-Control welche hier ausgeführt wird
        If Parent IsNot Nothing Then Me.sParentName = Parent.Name

        ' Removed again in Dispose in the designer file. Keep both in step, or the module-level
        ' event keeps a reference to this instance and keeps calling it.
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ProjectWideVariables.bDoNotSetAsterisk = False

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: uc_MFUConfigurationDiagnosis_Shown
    '
    ' ======================================================================================================================
    ' Wird aus der parent-control ausgeführt, sobald die usercontrol initialisiert ist.
    Friend Sub uc_MFUConfigurationDiagnosis_Shown()

        'Test the two critical usercontrol variables, if not initialized show warning
        If piParentUSINr < 0 _
            Or piParentModuleNr < 0 _
            Or Me.sParentName = String.Empty Then

            ' piParentUSINr and piParentModuleNr must be set to 0 or more by the parent before
            ' calling this, and Load must have found a parent name. Otherwise InitControls never
            ' runs and both loaded flags stay False, so every Leave and format handler here does
            ' nothing.
            ShowMsg("Not all 'uc_MFUConfigurationDiagnosis' variables initialized - DEBUG!", 1, "Debug", "Microsoft Sans Serif", 8)

        Else

            ' Runs before the loaded flags are set, so the SelectedIndex and Text assignments
            ' inside do not trigger decoding or value checks.
            InitControls()

            Me.bParentFormCompletelyLoaded = True

            Me.bUserControlCompletelyLoaded = True

        End If

    End Sub

#Region "User defined"

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: ChangeAllFieldBackColorsToUnchangedFieldContent
    '
    ' ======================================================================================================================
    ' Spiegelt die definierte Hintergrundfarbe für NON-CHANGED-Textfelder durch alle Steuerelemente auf dieser User-Control
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()

        ' Only direct children are recolored; the multiplexer controls recolor themselves through
        ' their own method.
        For Each oControl As Control In Me.Controls
            If TypeOf oControl Is TextBox Or TypeOf oControl Is ComboBox Then
                oControl.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: InitControls
    '
    ' ======================================================================================================================
    ' Initialisierung der MUX-Controls, welche auf dieser User-Control tätig sind.
    Private Sub InitControls()

        Me.cbo_FSPDiagnosticsFSPDataReadFormat.SelectedIndex = 0
        Me.cbo_FSPDiagnosticsFSPDataReadFormat.BackColor = ProjectWideConstants.cColorBackUnchanged

        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.SelectedIndex = 0
        Me.cbo_FSPDiagnosticsFSPDataWriteFormat.BackColor = ProjectWideConstants.cColorBackUnchanged

        ' Default write length is 2 bytes.
        Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text = 2
        Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.BackColor = ProjectWideConstants.cColorBackUnchanged

        'Lemo OUT 1 by the front
        With Me.MuxControlTriggerOUT1

            .pcboMuxItems.Clear()
            ' The position in this list is the index written to FSP065, so order matters and both
            ' trigger lists must stay identical. With 20 status bits at 2..21, HIGH OUT is 22, LOW
            ' OUT 23, MPS OUT 24, TripLine 1..10 are 25..34 and SUM TripLine is 35.
            .pcboMuxItems.Add("IntScopeTriggerOut") '00000
            .pcboMuxItems.Add("IntScopeTimebasePulse") '00001
            For i As Integer = 0 To 19
                .pcboMuxItems.Add("ControllerStatusbit " + i.ToString("0")) '00010 - 10011
            Next
            .pcboMuxItems.Add("HIGH OUT") '10100
            .pcboMuxItems.Add("LOW OUT") '10101
            .pcboMuxItems.Add("MPS OUT") '10110
            For i As Integer = 1 To 10
                .pcboMuxItems.Add("TripLine No " + i.ToString("0")) '10111 - 11000
            Next
            .pcboMuxItems.Add("SUM TripLine")

            'Has to be the last step because if the selected index == -1 - on finish all will be updated
            .piMuxSelectedIndex = 0

            Me.MuxControlTriggerOUT1.ChangeAllFieldBackColorsToUnchangedFieldContent()

        End With

        'Lemo OUT 2 by the front
        With Me.MuxControlTriggerOUT2
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("IntScopeTriggerOut")
            .pcboMuxItems.Add("IntScopeTimebasePulse")
            For i As Integer = 0 To 19
                .pcboMuxItems.Add("ControllerStatusbit " + i.ToString("0"))
            Next
            .pcboMuxItems.Add("HIGH OUT")
            .pcboMuxItems.Add("LOW OUT")
            .pcboMuxItems.Add("MPS OUT")
            For i As Integer = 1 To 10
                .pcboMuxItems.Add("TripLine No " + i.ToString("0"))
            Next
            .pcboMuxItems.Add("SUM TripLine")

            'Has to be the last step because if the selected index == -1 - on finish all will be updated
            .piMuxSelectedIndex = 0
            Me.MuxControlTriggerOUT2.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End With

        'Setvalue scaling factor Combobox options
        With Me.cbo_LocalSetvalueScalingFactor
            ' Cleared first because the designer already filled the same entries. The selected
            ' index 0..7 ("1/50".."1/6400") is what FSP249 receives, as 2 hex digits "00".."07",
            ' so the order must not change.
            .Items.Clear()
            .Items.Add("1/50")
            .Items.Add("1/100")
            .Items.Add("1/200")
            .Items.Add("1/400")
            .Items.Add("1/800")
            .Items.Add("1/1600")
            .Items.Add("1/3200")
            .Items.Add("1/6400")
            .SelectedIndex = 0
            .BackColor = ProjectWideConstants.cColorBackUnchanged
        End With

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: btn_DiagFspWR_Click
    '
    ' ======================================================================================================================
    ' Write the entered data into the selected FSP.
    Private Sub btn_DiagFspWR_Click(sender As Object, e As EventArgs) Handles btn_DiagFspWR.Click

        Dim sNewFSPDataWriteHex As String = ""
        Dim iNewFSPDataWriteHexLength As Integer
        Dim iNewFSPDataWriteDecimalLength As Integer
        Dim bNewFSPDataWriteLengthIsOdd As Boolean
        Dim dlgBoxAnswer As DialogResult
        Dim bDataLengthToShort As Boolean = False
        Dim iDataLengthInBytes As Integer

        ' Not inside a Try; empty or non-numeric text throws out of the click handler.
        iDataLengthInBytes = Convert.ToInt32(Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text)

        bNewFSPDataWriteLengthIsOdd = Convert.ToBoolean(Me.cbo_FSPDiagnosisFSPDataWrite.Text.Length Mod 2)

        Select Case Me.cbo_FSPDiagnosticsFSPDataWriteFormat.SelectedIndex
            Case 0 'HEX
                ' Floor counts only complete bytes, Ceiling also counts a trailing half byte. For
                ' example "ABC" gives 1 complete byte and 2 bytes in total.
                iNewFSPDataWriteDecimalLength = Math.Floor(Me.cbo_FSPDiagnosisFSPDataWrite.Text.Length / 2)
                iNewFSPDataWriteHexLength = Math.Ceiling(Me.cbo_FSPDiagnosisFSPDataWrite.Text.Length / 2)

                ' Only fewer complete bytes than requested counts as too short. Extra characters
                ' are cut from the left by taking the rightmost 2 × length digits.
                If iNewFSPDataWriteDecimalLength < iDataLengthInBytes Then

                    bDataLengthToShort = True

                Else

                    'Remove characters from more as the given data length in byte
                    sNewFSPDataWriteHex = mod_Functions_StringRight(("0000000000" + Me.cbo_FSPDiagnosisFSPDataWrite.Text), 2 * iDataLengthInBytes)
                End If

            Case 1 'DEC
                ' DEC has no too-short check; the number is converted to hex with a width of 2 ×
                ' length digits.
                sNewFSPDataWriteHex = mod_Convert_LongToHexString(mod_Convert_StringToInteger(Me.cbo_FSPDiagnosisFSPDataWrite.Text), 2 * iDataLengthInBytes)

            Case 2 'BIN
                ' 8 binary digits per byte. For example 10 digits give 1 complete byte and 2 bytes
                ' in total.
                iNewFSPDataWriteDecimalLength = Math.Floor(Me.cbo_FSPDiagnosisFSPDataWrite.Text.Length / 8)
                iNewFSPDataWriteHexLength = Math.Ceiling(Me.cbo_FSPDiagnosisFSPDataWrite.Text.Length / 8)

                If iNewFSPDataWriteDecimalLength < iDataLengthInBytes Then

                    bDataLengthToShort = True

                Else

                    sNewFSPDataWriteHex = mod_Convert_LongToHexString(CLng(mod_Convert_BinaryToDecimal(Me.cbo_FSPDiagnosisFSPDataWrite.Text)), 2 * iDataLengthInBytes)
                End If

            Case Else

        End Select

        'Check if data length is longer than the given dataLength in Bytes
        If bDataLengthToShort = True Then

            dlgBoxAnswer = ShowMsg("The data length in ""FSP Data WR"" is too short compared to the value in ""Data length in bytes"".", "If you select ""Yes"", the value in ""Data length in bytes"" is reduced accordingly." + vbNewLine + "If you select ""No"", leading zeros are placed in front of the value in ""FSP Data WR""." + vbNewLine + "If you press ""Cancel"" the sending process is canceled.", 2, 3, 2, "Data length missmatch", "Microsoft Sans Serif", 8)

            ' Yes sets the length to the rounded-up byte count of the input. For example "AB" with
            ' length 4 becomes length 1 and sends "AB"; No keeps length 4 and sends "000000AB".
            If dlgBoxAnswer = Windows.Forms.DialogResult.Yes Then

                Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text = iNewFSPDataWriteHexLength.ToString()

                iDataLengthInBytes = Convert.ToInt32(Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text)

            ElseIf dlgBoxAnswer = Windows.Forms.DialogResult.Cancel Then

                Exit Sub

            End If

            'if (yes) or (no) button were pressed --> get new length to insert the leading zeros, if cancel button was pressed, nothing happens
            If dlgBoxAnswer = Windows.Forms.DialogResult.Yes Or dlgBoxAnswer = Windows.Forms.DialogResult.No Then

                ' Only HEX and BIN can reach this point, because DEC never sets the too-short
                ' flag.
                Select Case Me.cbo_FSPDiagnosticsFSPDataWriteFormat.SelectedIndex
                    Case 0 'HEX

                        Me.cbo_FSPDiagnosisFSPDataWrite.Text = Me.cbo_FSPDiagnosisFSPDataWrite.Text.PadLeft(iDataLengthInBytes * 2, Convert.ToChar("0"))
                        sNewFSPDataWriteHex = mod_Functions_StringRight(("0000000000" + Me.cbo_FSPDiagnosisFSPDataWrite.Text), 2 * iDataLengthInBytes)

                    Case 2 'BIN

                        Me.cbo_FSPDiagnosisFSPDataWrite.Text = Me.cbo_FSPDiagnosisFSPDataWrite.Text.PadLeft(iDataLengthInBytes * 8, Convert.ToChar("0"))
                        sNewFSPDataWriteHex = mod_Convert_LongToHexString(CLng(mod_Convert_BinaryToDecimal(Me.cbo_FSPDiagnosisFSPDataWrite.Text)), 2 * iDataLengthInBytes)

                End Select

            End If

        End If

        'Write value into USB buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", Convert.ToInt32(Me.tbo_FSPDiagnosisUSINr.Text), Convert.ToInt32(Me.tbo_FSPDiagnosisModuleNr.Text), "FSP" + mod_Convert.mod_Convert_StringToInteger(Me.tbo_FSPDiagnosisFSPAddress.Text).ToString("000"), sNewFSPDataWriteHex)

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: btn_DiagFspRD_Click
    '
    ' ======================================================================================================================
    ' Read the selected FSP.
    Private Sub btn_DiagFspRD_Click(sender As Object, e As EventArgs) Handles btn_DiagFspRD.Click

        ' Cleared again when this control handles the response.
        ProjectWideVariables.bReadDataForDiagnosticPurposesOnly = True 'Set to TRUE to not over-write any valid FSP of the Advanced GUI

        'Write value into USB buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", tbo_FSPDiagnosisUSINr.Text, tbo_FSPDiagnosisModuleNr.Text, "FSP" + mod_Convert.mod_Convert_StringToInteger(Me.tbo_FSPDiagnosisFSPAddress.Text).ToString("000"), "")

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: tbo_ FSPDiagnosticsUSINr_Leave
    '
    ' ======================================================================================================================
    ' Check and format the entered value
    Private Sub tbo_FSPDiagnosticsUSINr_Leave(sender As Object, e As EventArgs) Handles tbo_FSPDiagnosisUSINr.Leave

        Try
            Dim oParentTab As TabPage = DirectCast(Me.Parent, TabPage)
            Dim oParentTabControl As TabControl = DirectCast(oParentTab.Parent, TabControl)

            ' The parent must be a TabPage inside a TabControl, else the cast throws and is
            ' reported by the Catch. A Leave that fires while another tab is selected skips the
            ' check. The last argument is the control name without its first 4 characters, here
            ' "FSPDiagnosisUSINr".
            If Me.bUserControlCompletelyLoaded = True And Me.bParentFormCompletelyLoaded = True And Me.sParentName = oParentTabControl.SelectedTab.Name Then
                ' Limits passed are 11 and 0.
                Me.tbo_FSPDiagnosisUSINr.Text = mod_Strings_CheckAndFormatValue(Me.tbo_FSPDiagnosisUSINr.Text, 11, 0, "The USI No must not", "", "0", mod_Functions_StringRight(Me.tbo_FSPDiagnosisUSINr.Name, Me.tbo_FSPDiagnosisUSINr.Name.Length - 4), False)
            End If

        Catch ex As Exception
            ShowMsg(ex, "uc_MFUConfigurationDiagnosis - tbo_FSPDiagnosisUSINr.Leave", 1)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: tbo_ FSPDiagnosticsModuleNr_Leave
    '
    ' ======================================================================================================================
    ' Check and format the entered value
    Private Sub tbo_FSPDiagnosticsModuleNr_Leave(sender As Object, e As EventArgs) Handles tbo_FSPDiagnosisModuleNr.Leave

        Try
            Dim oParentTab As TabPage = DirectCast(Me.Parent, TabPage)
            Dim oParentTabControl As TabControl = DirectCast(oParentTab.Parent, TabControl)

            If Me.bUserControlCompletelyLoaded = True And Me.bParentFormCompletelyLoaded = True And Me.sParentName = oParentTabControl.SelectedTab.Name Then
                ' Limits passed are 8 and 0.
                Me.tbo_FSPDiagnosisModuleNr.Text = mod_Strings_CheckAndFormatValue(Me.tbo_FSPDiagnosisModuleNr.Text, 8, 0, "The Module No must not", "", "0", mod_Functions_StringRight(Me.tbo_FSPDiagnosisModuleNr.Name, Me.tbo_FSPDiagnosisModuleNr.Name.Length - 4), False)
            End If

        Catch ex As Exception
            ShowMsg(ex, "uc_MFUConfigurationDiagnosis - tbo_FSPDiagnosisModuleNr.Leave", 1)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: tbo_ FSPDiagnosticsFSPAddress_Leave
    '
    ' ======================================================================================================================
    ' Check and format the entered value
    Private Sub tbo_FSPDiagnosticsFSPAddress_Leave() Handles tbo_FSPDiagnosisFSPAddress.Leave

        Try
            Dim oParentTab As TabPage = DirectCast(Me.Parent, TabPage)
            Dim oParentTabControl As TabControl = DirectCast(oParentTab.Parent, TabControl)

            If Me.bUserControlCompletelyLoaded = True And Me.bParentFormCompletelyLoaded = True And Me.sParentName = oParentTabControl.SelectedTab.Name Then
                ' Limits passed are 255 and 0; the value ends up as 3 digits in "FSP" + "000"
                ' format, for example "FSP007".
                Me.tbo_FSPDiagnosisFSPAddress.Text = mod_Strings_CheckAndFormatValue(Me.tbo_FSPDiagnosisFSPAddress.Text, 255, 0, "The FSP No must not", "", "0", mod_Functions_StringRight(Me.tbo_FSPDiagnosisFSPAddress.Name, Me.tbo_FSPDiagnosisFSPAddress.Name.Length - 4), False)
            End If

        Catch ex As Exception
            ShowMsg(ex, "uc_MFUConfigurationDiagnosis - tbo_FSPDiagnosisFSPAddress.Leave", 1)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: tbo_ FSPDiagnosticsFSPDataWriteLengthInByte_Leave
    '
    ' ======================================================================================================================
    ' Check and format the entered value
    Private Sub tbo_FSPDiagnosticsFSPDataWriteLengthInByte_Leave(sender As Object, e As EventArgs) Handles tbo_FSPDiagnosisFSPDataWriteLengthInByte.Leave

        Try
            Dim oParentTab As TabPage = DirectCast(Me.Parent, TabPage)
            Dim oParentTabControl As TabControl = DirectCast(oParentTab.Parent, TabControl)

            If Me.bUserControlCompletelyLoaded = True And Me.bParentFormCompletelyLoaded = True And Me.sParentName = oParentTabControl.SelectedTab.Name Then
                ' Limits passed are 4095 and 1.
                Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text = mod_Strings_CheckAndFormatValue(Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text, 4095, 1, "The data length must not", "", "0", mod_Functions_StringRight(Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Name, Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Name.Length - 4), False)
            End If

        Catch ex As Exception
            ShowMsg(ex, "uc_MFUConfigurationDiagnosis - tbo_FSPDiagnosisFSPDataWriteLengthInByte.Leave", 1)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: cbo_ FSPDiagnosticsFSPDataReadFormat_SelectedIndexChanged
    '
    ' ======================================================================================================================
    ' Either the format of he data changed or the parent tab control selection was changed
    Private Sub cbo_FSPDiagnosticsFSPDataReadFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_FSPDiagnosticsFSPDataReadFormat.SelectedIndexChanged

        Try

            Dim oParentTab As TabPage = DirectCast(Me.Parent, TabPage)
            Dim oParentTabControl As TabControl = DirectCast(oParentTab.Parent, TabControl)

            If Me.bUserControlCompletelyLoaded = True And Me.bParentFormCompletelyLoaded = True And Me.sParentName = oParentTabControl.SelectedTab.Name Then
                ' Redraws the last stored response in the new format; no new read is sent to the
                ' device.
                Me.DiagReceiveFSPDataFromDecoder(Me, EventArgs.Empty)
            End If

        Catch ex As Exception
            ShowMsg(ex, "uc_MFUConfigurationDiagnosis - tbo_FSPDiagnosisFSPDataReadFormat.SelectedIndexChanged", 1)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: cbo_ FSPDiagnosticsFSPDataWriteFormat_Leave
    '
    '------------------------------------------------------------------------------------------------------------------------
    '
    ' ======================================================================================================================
    ' change control values of write data length in byte
    Private Sub cbo_FSPDiagnosticsFSPDataWriteFormat_Leave(sender As Object, e As EventArgs) Handles cbo_FSPDiagnosticsFSPDataWriteFormat.Leave

        ' Wired to Leave, not to SelectedIndexChanged, so the write data is checked against the
        ' new format only when focus leaves the format box.
        Me.cbo_FSPDiagnosisFSPDataWrite_Leave(Me, EventArgs.Empty)

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: tbo_ FSPDiagnosticsFSPDataWriteLengthInByte_TextChanged
    '
    '------------------------------------------------------------------------------------------------------------------------
    '
    ' ======================================================================================================================
    ' Change string of field cbo_FSPDataWrite
    Private Sub tbo_FSPDiagnosisFSPDataWriteLengthInByte_TextChanged(sender As Object, e As EventArgs) Handles tbo_FSPDiagnosisFSPDataWriteLengthInByte.Leave

        ' Wired to Leave, not to TextChanged; re-checks the write data against the new byte
        ' length.
        Me.cbo_FSPDiagnosisFSPDataWrite_Leave(Me, EventArgs.Empty)

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: cbo_ FSPDiagnosisFSPDataWrite_Leave
    '
    ' ======================================================================================================================
    '
    ' Check the entered value and add it to the list of recent values
    Private Sub cbo_FSPDiagnosisFSPDataWrite_Leave(sender As Object, e As EventArgs) Handles cbo_FSPDiagnosisFSPDataWrite.Leave

        Dim abFSPDataWrite() As Char
        Dim bSame As Boolean
        Dim iIndex As Integer
        Dim sCheckedFSPDataWrite As String = String.Empty
        Dim bDataLengthFailureMessageShown As Boolean = False
        Dim iItemsCountBefore As Integer
        Dim sNewItems() As String

        Try
            Dim oParentTab As TabPage = DirectCast(Me.Parent, TabPage)
            Dim oParentTabControl As TabControl = DirectCast(oParentTab.Parent, TabControl)

            If Me.bUserControlCompletelyLoaded = True And Me.bParentFormCompletelyLoaded = True And Me.sParentName = oParentTabControl.SelectedTab.Name Then

                ' Uppercased before checking, so hex letters are kept as A-F.
                abFSPDataWrite = Me.cbo_FSPDiagnosisFSPDataWrite.Text.ToUpper.ToCharArray

                ' Cleared here and rebuilt from allowed characters only. If a character above
                ' U+7FFF makes Convert.ToInt16 throw, the Catch is reached and the box stays
                ' empty.
                Me.cbo_FSPDiagnosisFSPDataWrite.Text = String.Empty

                'Parse through every single object value of "Data to send"
                For iIndex = 0 To abFSPDataWrite.Length - 1

                    Select Case Me.cbo_FSPDiagnosticsFSPDataWriteFormat.SelectedIndex

                        Case 0 'HEX

                            Dim sData As Int16 = Convert.ToInt16(abFSPDataWrite(iIndex))

                            'check if the character is a valid hex number 0-F and A-F Hex = 48-57,65-70,97-102
                            If sData >= 48 And sData <= 57 _
                            Or sData >= 65 And sData <= 70 _
                            Or sData >= 97 And sData <= 102 Then

                                sCheckedFSPDataWrite += abFSPDataWrite(iIndex)

                            Else

                                ' One message box per rejected character.
                                ShowMsg(Chr(34) + abFSPDataWrite(iIndex).ToString + Chr(34) + " is not allowed in a hexdecimal USI string and will be removed!", 1, mod_Functions_StringRight(Me.cbo_FSPDiagnosisFSPDataWrite.Name, Me.cbo_FSPDiagnosisFSPDataWrite.Name.Length - 4) + "-Illegal characters in USI string", "Microsoft Sans Serif", 8)

                            End If

                        Case 1 'DEC
                            Dim sData As Int16 = Convert.ToInt16(abFSPDataWrite(iIndex))
                            'Only check if characters are allowed
                            If sData >= 48 And sData <= 57 Then

                                sCheckedFSPDataWrite += abFSPDataWrite(iIndex)

                            Else

                                ShowMsg(Chr(34) + abFSPDataWrite(iIndex).ToString + Chr(34) + " is not allowed in a decimal USI string and will be removed!", 1, mod_Functions_StringRight(Me.cbo_FSPDiagnosisFSPDataWrite.Name, Me.cbo_FSPDiagnosisFSPDataWrite.Name.Length - 4) + "-Illegal characters in USI string", "Microsoft Sans Serif", 8)

                            End If

                        Case 2 'BIN
                            Dim sData As Int16 = Convert.ToInt16(abFSPDataWrite(iIndex))
                            'check if the character is a valid bin number 0 - 1 Bin = 48-49
                            If sData >= 48 And sData <= 49 Then

                                sCheckedFSPDataWrite += abFSPDataWrite(iIndex)

                            Else

                                ShowMsg("""" + abFSPDataWrite(iIndex) + """ is not allowed in a binary USI string and will be removed!", 1, mod_Functions_StringRight(Me.cbo_FSPDiagnosisFSPDataWrite.Name, Me.cbo_FSPDiagnosisFSPDataWrite.Name.Length - 4) + "-Illegal characters in USI string", "Microsoft Sans Serif", 8)

                            End If
                        Case Else

                    End Select

                Next

                Me.cbo_FSPDiagnosisFSPDataWrite.Text = sCheckedFSPDataWrite

                If sCheckedFSPDataWrite <> String.Empty Then

                    Select Case Me.cbo_FSPDiagnosticsFSPDataWriteFormat.SelectedIndex

                        Case 0 'HEX

                            ' Compares the length of the input after illegal characters were
                            ' removed. For example "ABCDE" with length 2 gives 5 > 4, and the
                            ' length becomes 3.
                            If sCheckedFSPDataWrite.Length > Convert.ToInt32(Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text) * 2 Then
                                Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text = Convert.ToInt32(Math.Ceiling(sCheckedFSPDataWrite.Length / 2)).ToString()
                                ShowMsg("The entered string is longer than the setting ""Data length in bytes"" allows. ""Data length in bytes"" is increased accordingly.", 1, mod_Functions_StringRight(Me.cbo_FSPDiagnosisFSPDataWrite.Name, Me.cbo_FSPDiagnosisFSPDataWrite.Name.Length - 4) + "-Length missmatch in USI string", "Microsoft Sans Serif", 8)
                            End If

                        Case 1 'DEC

                            'Insert leading 0s, if field is empty the "Math.ceiling function" will throw an exception, because 0 passed (no bits required at all)
                            If sCheckedFSPDataWrite <> Convert.ToString(0) Then
                                ' Bits needed for n are Ceiling(log2(n + 1)). For example 255
                                ' needs 8 bits (1 byte) and 256 needs 9 bits (2 bytes).
                                Dim iRequiredBits As Integer = Convert.ToInt32(Math.Ceiling(Math.Log(Convert.ToDouble(sCheckedFSPDataWrite) + 1, 2)))
                                If iRequiredBits > Convert.ToInt32(Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text) * 8 Then
                                    If iRequiredBits Mod 8 <> 0 Then
                                        ' Bits to bytes, rounded up: 9 bits give 2, 16 bits give
                                        ' 2.
                                        iRequiredBits = iRequiredBits \ 8 + 1
                                    Else
                                        iRequiredBits = CInt(iRequiredBits / 8)
                                    End If
                                    Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text = iRequiredBits.ToString()
                                    ShowMsg("The entered string is longer than the setting ""Data length in bytes"" allows. ""Data length in bytes"" is increased accordingly.", 1, mod_Functions_StringRight(Me.cbo_FSPDiagnosisFSPDataWrite.Name, Me.cbo_FSPDiagnosisFSPDataWrite.Name.Length - 4) + "-Length missmatch in USI string", "Microsoft Sans Serif", 8)
                                End If
                            End If

                        Case 2 'BIN

                            If sCheckedFSPDataWrite.Length > Convert.ToInt32(Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text) * 8 Then
                                ' For example 10 binary digits give 2 bytes.
                                Me.tbo_FSPDiagnosisFSPDataWriteLengthInByte.Text = Convert.ToInt32(Math.Ceiling(sCheckedFSPDataWrite.Length / 8)).ToString()
                                ShowMsg("The entered string is longer than the setting ""Data length in bytes"" allows. ""Data length in bytes"" is increased accordingly.", 1, mod_Functions_StringRight(Me.cbo_FSPDiagnosisFSPDataWrite.Name, Me.cbo_FSPDiagnosisFSPDataWrite.Name.Length - 4) + "-Length missmatch in USI string", "Microsoft Sans Serif", 8)
                            End If

                        Case Else

                    End Select

                End If

                Me.cbo_FSPDiagnosisFSPDataWrite.SelectionStart = Me.cbo_FSPDiagnosisFSPDataWrite.Text.Length

            End If

        Catch ex As Exception
            ShowMsg(ex, "uc_MFUConfigurationDiagnosis - tbo_FSPDiagnosisFSPDataWrite.Leave", 1)
        End Try

        ' Zuerst einmal nachprüfen, ob Wert neu ist in der Liste
        bSame = False

        'Anzahl Einträge im Combobox ermitteln
        iItemsCountBefore = Me.cbo_FSPDiagnosisFSPDataWrite.Items.Count

        'Wenn Einträge in der cbo-Liste vorhanden sind
        If iItemsCountBefore <> Nothing Then

            'De vorhandene cbo-Liste nach neuem Wert prüfen
            For iIndex = 1 To (iItemsCountBefore)

                ' Runs even when the checks above were skipped or failed, so the current text,
                ' empty included, is always considered for the recent-values list.
                If Me.cbo_FSPDiagnosisFSPDataWrite.Items.Item(iIndex - 1).ToString = Me.cbo_FSPDiagnosisFSPDataWrite.Text Then
                    bSame = True 'Wurde gefunden
                End If

            Next

        End If

        'Wert nicht bereits vorhanden
        If bSame = False Then

            'Neues Array so gross wie alte Liste + 1
            ReDim sNewItems(iItemsCountBefore)

            ' Old entries are copied before Clear, because Clear discards them.
            For iIndex = 0 To iItemsCountBefore - 1

                'Alte Einträge zwischenspeichern
                sNewItems(iIndex) = Me.cbo_FSPDiagnosisFSPDataWrite.Items.Item(iIndex).ToString

            Next

            Me.cbo_FSPDiagnosisFSPDataWrite.Items.Clear()
            ' The newest value goes first, followed by at most 9 older ones, so the list holds at
            ' most 10 entries and the oldest drops out.
            Me.cbo_FSPDiagnosisFSPDataWrite.Items.Add(Me.cbo_FSPDiagnosisFSPDataWrite.Text)

            'Nun die frueheren Einträge loopen und einfügen (max. 9 Einträge + Aktuellen/Neuer)
            iIndex = 0
            'Jedesmal aufs neue Stopzustand prüfen (verändert sich ja laufend)
            Do While iItemsCountBefore <> Nothing And iIndex < 9 And iIndex < iItemsCountBefore
                Me.cbo_FSPDiagnosisFSPDataWrite.Items.Add(sNewItems(iIndex))
                iIndex += 1
            Loop

        End If

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: DiagReceiveFSPDataFromDecoder
    '
    ' ======================================================================================================================
    ' Decode the value of the received FSP data in the USB buffer
    Private Sub DiagReceiveFSPDataFromDecoder(sender As Object, e As EventArgs)

        Try
            Dim oParentTab As TabPage = DirectCast(Me.Parent, TabPage)
            Dim oParentTabControl As TabControl = DirectCast(oParentTab.Parent, TabControl)

            If Me.bUserControlCompletelyLoaded = True And Me.bParentFormCompletelyLoaded = True And Me.sParentName = oParentTabControl.SelectedTab.Name Then

                ' The stored response is shown only while USI, module and FSP in the boxes still
                ' match it; after changing any box, the old value is not redrawn.
                If Me.iUSINr = mod_Convert.mod_Convert_StringToInteger(Me.tbo_FSPDiagnosisUSINr.Text) Then
                    If Me.iModuleNr = mod_Convert.mod_Convert_StringToInteger(Me.tbo_FSPDiagnosisModuleNr.Text) Then
                        If Me.iFSPNr = mod_Convert.mod_Convert_StringToInteger(Me.tbo_FSPDiagnosisFSPAddress.Text) Then

                            Select Case Me.cbo_FSPDiagnosticsFSPDataReadFormat.SelectedIndex
                                Case 0 'HEX
                                    ' Read in the data as HEX

                                    Try
                                        Me.tbo_FSPDiagnosisFSPDataRead.Text = Me.sData

                                    Catch
                                        Me.tbo_FSPDiagnosisFSPDataRead.Text = "Not possible. Try another format."
                                    End Try

                                Case 1 'UDEC
                                    'Convert the sData Hex to Dec
                                    Try
                                        ' Any conversion failure is caught and replaced by the
                                        ' hint text.
                                        Me.tbo_FSPDiagnosisFSPDataRead.Text = CLng("&H" + Me.sData)

                                    Catch
                                        Me.tbo_FSPDiagnosisFSPDataRead.Text = "Not possible. Try another format."
                                    End Try

                                Case 2 'SDEC

                                    Try

                                        ' Only 6 hex digits (24 bits) are scaled to volts; any
                                        ' other length shows the hint text instead of a number.
                                        If Me.sData.Length = 6 Then

                                            'Since this comes only for 24Bit values and all values on MFU config are signed values, this case is treaten as signed
                                            ' Added "&H" to the recieved Hex data to guarantee that it is Hex and will be interpreted as it by the "CInt" function
                                            Dim iFullLong As Integer
                                            Dim sHexNumberWithPrefix As String = "&H" + Me.sData

                                            'Check if the first bit in the data byte equals 1 for sign a negative number
                                            If CInt("&H" + sHexNumberWithPrefix.Substring(2, 1)) > 7 Then
                                                ' First hex digit above 7 means bit 23 is set, so
                                                ' the value is negative and is sign-extended to 32
                                                ' bits by padding with F. For example "FFFFFE"
                                                ' becomes "FFFFFFFE", which is −2, while "7FFFFF"
                                                ' stays 8,388,607.
                                                iFullLong = Convert.ToInt32(sHexNumberWithPrefix.Substring(2).PadLeft(8, "F"c), 16)
                                            Else
                                                iFullLong = CInt(sHexNumberWithPrefix)
                                            End If

                                            ' Rounded to 4 places after scaling. For example raw
                                            ' 0x7FFFFF gives 8,388,607 × cd24Bit22VScaleBiPolar,
                                            ' about 11.0000, and 0x800000 gives about −11.0000.
                                            Me.tbo_FSPDiagnosisFSPDataRead.Text = Math.Round(Convert.ToDecimal(iFullLong * cd24Bit22VScaleBiPolar), 4).ToString()

                                        Else

                                            Me.tbo_FSPDiagnosisFSPDataRead.Text = "FSP data length can not be converted accordingly. Try another format."

                                        End If

                                    Catch
                                        Me.tbo_FSPDiagnosisFSPDataRead.Text = "Not possible. Try another format."
                                    End Try

                                Case 3 'BIN
                                    'Convert the sData Hex to Bin
                                    Try

                                        Dim out As New StringBuilder()
                                        For Each c As Char In Me.sData
                                            ' Each hex digit becomes exactly 4 binary digits, so
                                            ' leading zeros are kept. For example "A3" gives
                                            ' "10100011".
                                            out.Append(Convert.ToString(Convert.ToInt32(c.ToString(), 16), 2).PadLeft(4, "0"c))
                                        Next
                                        Me.tbo_FSPDiagnosisFSPDataRead.Text = out.ToString()

                                    Catch
                                        Me.tbo_FSPDiagnosisFSPDataRead.Text = "Not possible. Try another format."
                                    End Try

                                Case Else
                                    'do nothing

                            End Select

                        End If
                    End If
                End If

                ' Runs after every render, even when the stored response did not match the boxes.
                Me.ResizeTextBoxHeight()

            End If

        Catch ex As Exception
            ShowMsg(ex, "uc_MFUConfigurationDiagnosis - DiagReceivedFSPDataDecoder", 1)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: ResizeTextBoxHeight
    '
    ' ======================================================================================================================
    ' This procedure resizes the textbox depending on the size of the data in the box.
    Private Sub ResizeTextBoxHeight()

        Dim g As Graphics
        Dim iBoxMinHeight As Integer 'Using the GDI graphics method for measuring strings to help resize the text box according to the amount of text inside it.

        ' define a graphics object for this windows object
        g = Me.tbo_FSPDiagnosisFSPDataRead.CreateGraphics() ' create a graphics object

        ' MeasureString wraps at the box width, so long binary output grows the box downward.
        ' Heights under 21 are raised to 21, and empty text leaves the height unchanged.
        If Me.tbo_FSPDiagnosisFSPDataRead.Text <> "" Then 'if we're writing text into the buffer...

            ' Determine box height for given text in given size & font and set its new length according to it
            iBoxMinHeight = g.MeasureString(Me.tbo_FSPDiagnosisFSPDataRead.Text, Me.tbo_FSPDiagnosisFSPDataRead.Font, Me.tbo_FSPDiagnosisFSPDataRead.Width).Height

            'Set the new box length, but exclude the initial length of a normal textbox
            If iBoxMinHeight < 21 Then
                Me.tbo_FSPDiagnosisFSPDataRead.Height = 21

            Else
                Me.tbo_FSPDiagnosisFSPDataRead.Height = iBoxMinHeight

            End If

        End If

        ' Release the graphic class
        g.Dispose()

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: btn_StartMeasureValues_Click
    '
    ' ======================================================================================================================
    ' 
    Private Sub btn_StartMeasureValues_Click(sender As Object, e As EventArgs) Handles btn_StartMeasureValues.Click

        'Redimension the Reading buffer to the required length
        FriendGlobal_dMFUExtMemoryDataReadArray = New Double((CInt(Me.tbo_ExtRAMCountOfValues.Text) + 2)) {}
        ' The decoders store the replies' words from this position on, so a new measurement starts at the first value.
        FriendGlobal_lMFUExtMemoryDataReadCounter = 0

        'Trigger sending and receiving of MFU-FSP's
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP248_SW_ReadExtRAMData", mod_Convert_LongToHexString(CLng(Me.tbo_ExtRAMCountOfValues.Text) + 2, 6))
        ' WR with the count is queued before RD so the device has the count before the read is
        ' requested. The count sent is the entered count + 2 as 6 hex digits; for example 10000
        ' gives 10002, "002712". The maximum &H5FFFFF + 2 is &H600001, which still fits 6 digits.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP248_SW_ReadExtRAMData", "")

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: tbo_NumberOfMeasurements_TextChanged
    '
    ' ======================================================================================================================
    ' 
    Private Sub tbo_NumberOfMeasurements_TextChanged(sender As Object, e As EventArgs) Handles tbo_ExtRAMCountOfValues.TextChanged

        ' Setting Text here raises TextChanged again; this ends once the formatted text equals the
        ' current text. The next line replaces the shared buffer on every edit, so changing the
        ' count discards values already captured.
        Me.tbo_ExtRAMCountOfValues.Text = mod_Strings_CheckAndFormatValue(Me.tbo_ExtRAMCountOfValues.Text, clMaxIntMemoryReadCount, 0, "The number of measurements value must not", "", "0", "Value check failed", False)

        'Redim the number of read values to be allocated in the Reading buffer (don't forget the position 0 of an array to be counted, so increment by 1
        FriendGlobal_dMFUExtMemoryDataReadArray = New Double((CInt(Me.tbo_ExtRAMCountOfValues.Text) + 2)) {}

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: btn_ ExtRAMWriteValuesIntoCSVFile_Click
    '
    ' ======================================================================================================================
    ' 
    Private Sub btn_ExtRAMWriteValuesIntoCSVFile_Click(sender As Object, e As EventArgs) Handles btn_ExtRAMWriteValuesIntoCSVFile.Click

        Dim sw As StreamWriter
        Dim dlgSaveFolder As New SaveFileDialog()
        Dim iLoopCounter As Integer
        Dim sDefaultFilepath As String = String.Empty

        'Check if the DefaultFilepath of the user is empty then create this folder (if required) then get it default value
        If ProjectWideVariables.sExtRAMDataFile_Path = String.Empty Then

            'Get default filepath by environment for users profile
            ProjectWideVariables.sExtRAMDataFile_Path = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

            'Add Folder
            ProjectWideVariables.sExtRAMDataFile_Path = Path.Combine(ProjectWideVariables.sExtRAMDataFile_Path, "PowerConfigAdvanced\ExtRAMData")

            'Create the folder if it not exists
            If Directory.Exists(ProjectWideVariables.sExtRAMDataFile_Path) = False Then
                Directory.CreateDirectory(ProjectWideVariables.sExtRAMDataFile_Path)
            End If

        End If

        'Config
        dlgSaveFolder.InitialDirectory = ProjectWideVariables.sExtRAMDataFile_Path
        ' Date uses '-' and '_' as separators because ':' is not allowed in Windows file names.
        dlgSaveFolder.FileName = "ExtRAMData_" & mod_Functions.mod_Functions_SuggestionForFileName() & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"
        dlgSaveFolder.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"

        'Create file when ok was pressed
        If dlgSaveFolder.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            ' One row per index 0 to count, so count + 1 data rows. For example 10000 gives rows
            ' 000000..010000. The buffer has count + 3 entries, so every index written exists.
            sw = File.CreateText(dlgSaveFolder.FileName)

            'Geraetebezeichnung
            sw.Write("ValueNo" + ";")
            sw.Write("ValueInHex" + " ;")
            sw.Write("ValueInV" + vbNewLine)

            'Datenzeilen übertragen
            For iLoopCounter = 0 To Me.tbo_ExtRAMCountOfValues.Text

                'ValueNumber
                sw.Write(iLoopCounter.ToString("000000") + ";")
                'Value as Hex
                sw.Write(mod_Convert_LongToHexString(mod_Convert_Double32BitScaleToInteger(FriendGlobal_dMFUExtMemoryDataReadArray(iLoopCounter)), 8) + "H" + ";")
                'Value as V
                sw.Write(FriendGlobal_dMFUExtMemoryDataReadArray(iLoopCounter).ToString("0.000000") + "V" + vbNewLine)
            Next

            sw.Flush()
            sw.Close()

            'Set last used path as next default path for actual session
            ProjectWideVariables.sExtRAMDataFile_Path = Path.GetDirectoryName(dlgSaveFolder.FileName)


        End If

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: btn_LocalSetvalueScalingFactor_Click
    '
    ' ======================================================================================================================
    ' Send the selected index of the cbo as value a local setvalue scaling factor 
    Private Sub btn_LocalSetvalueScalingFactor_Click(sender As Object, e As EventArgs) Handles btn_LocalSetvalueScalingFactor.Click

        'Write value into USB buffer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP249_Local_Setvalue_Scaling_Factor", mod_Convert_LongToHexString(Me.cbo_LocalSetvalueScalingFactor.SelectedIndex, 2))

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: btn_WriteFrontLemoOutIntoRAM_Click
    '
    ' ======================================================================================================================
    ' This routine writes the configuration of each Muxcontrol to the LVDS Pilot
    'Written 2 x 1 Byte with the address into a 2Bytes FSP register starting with msb
    Private Sub btn_WriteFrontLemoOutIntoRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteFrontLemoOutIntoRAM.Click

        ' OUT2 goes in the high byte and OUT1 in the low byte, 2 hex digits each. For example OUT2
        ' = 22 and OUT1 = 0 give "1600".
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP065_FrontLemoMultiplexer", mod_Convert_LongToHexString(MuxControlTriggerOUT2.piMuxSelectedIndex, 2) + mod_Convert_LongToHexString(MuxControlTriggerOUT1.piMuxSelectedIndex, 2))

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '
    ' Procedure: EvaluateResponseOfReadFSPxx_Event
    '
    ' ======================================================================================================================
    'Wait until reseponse has arrived
    Private Sub EvaluateResponseOfReadFSPxx_Event(sender As Object, e As MyUSIDataEventArgs)

        Try

            ' The shared event can fire while this control has no parent; DirectCast below needs a
            ' TabPage inside a TabControl, and any other host throws into the Catch.
            If Me.Parent IsNot Nothing Then

                Dim oParentTab As TabPage = DirectCast(Me.Parent, TabPage)
                Dim oParentTabControl As TabControl = DirectCast(oParentTab.Parent, TabControl)

                ' Responses are handled only while the parent form is not minimized, is the active
                ' window and this tab is selected. Otherwise the event is ignored and
                ' bReadDataForDiagnosticPurposesOnly keeps the value set by the read button.
                If Me.ParentForm.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.ParentForm.Handle And Me.sParentName = oParentTabControl.SelectedTab.Name Then

                    'Reset
                    ProjectWideVariables.bReadDataForDiagnosticPurposesOnly = False

                    'Data to be shown comes from user send process, don't back-read the data
                    Me.iUSINr = DirectCast(e, MyUSIDataEventArgs).iUSINr
                    ' All four values are stored before decoding, because the decoder reads only
                    ' these fields.
                    Me.iModuleNr = DirectCast(e, MyUSIDataEventArgs).iModuleNr
                    Me.iFSPNr = DirectCast(e, MyUSIDataEventArgs).iFSP
                    Me.sData = DirectCast(e, MyUSIDataEventArgs).sData
                    Me.DiagReceiveFSPDataFromDecoder(Nothing, EventArgs.Empty)

                End If

            End If

        Catch ex As Exception
            ShowMsg(ex, "uc_MFUConfigurationDiagnosis - EvaluateResponseOfReadFSPxx_Event", 1)
        End Try

    End Sub

#End Region

End Class
End Namespace
