Option Strict Off
Option Explicit On

Imports System.IO
Imports ZedGraph
Imports NationalInstruments.NI4882
Imports ACU_Controls
Imports System.IO.Ports

Namespace Power_Config_Advanced
Partial Module mod_Functions

#Region "DLLTypes"

    Enum enum_DLLType
        NoDLL '0
        StandardDLL '1
        ActiveXDLL '2
    End Enum

#End Region

#Region "Events"

    Friend Delegate Sub evt_modFunctions_To_frmMain_FillToolStripForModuleDirectAccessWithButtonsEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    Friend Delegate Sub evt_modFunctions_To_frmMain_mnuToolsAcceptanceTest_ClickEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

    Friend Sub mod_Functions_InitDACOffsetGainSettings(ByVal frmActiveForm As Form)
        Dim Ctrl As Control

        ' Only TextBoxes lying directly on TabPages of TabControls that sit directly on the form
        ' are reached; controls inside panels or group boxes are skipped.
        For Each Ctrl In frmActiveForm.Controls
            If TypeOf Ctrl Is TabControl Then
                Dim ChildCtrl As Control
                For Each ChildCtrl In Ctrl.Controls
                    If TypeOf ChildCtrl Is TabPage Then
                        Dim xCtrl As Control
                        For Each xCtrl In ChildCtrl.Controls
                            'Fill DAC Offset Gain textboxes with standard values
                            If TypeOf xCtrl Is TextBox Then
                                ' Names are matched by substring, so every box whose name contains
                                ' the text is filled. The decimal separator follows the current
                                ' culture.
                                If xCtrl.Name.Contains("tbo_DACOffset") Then xCtrl.Text = CInt("0").ToString("0.0000")
                                If xCtrl.Name.Contains("tbo_DACGain") Then xCtrl.Text = CInt("1").ToString("0.0000")
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    Friend Sub mod_Functions_InitSetValueTextBoxes(ByVal frmActiveForm As Form, ByVal sSetValueTextBoxesBaseString As String)
        Dim Ctrl As Control

        For Each Ctrl In frmActiveForm.Controls
            If TypeOf Ctrl Is TabControl Then
                Dim ChildCtrl As Control
                For Each ChildCtrl In Ctrl.Controls
                    If TypeOf ChildCtrl Is TabPage Then
                        Dim xCtrl As Control
                        For Each xCtrl In ChildCtrl.Controls
                            If TypeOf xCtrl Is TextBox Then
                                ' An empty base string matches every TextBox, because Contains("")
                                ' is True.
                                If xCtrl.Name.Contains(sSetValueTextBoxesBaseString) Then xCtrl.Text = CInt("1").ToString("0.00")
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Check existence of a special type of folder and if not: create it
    ''' </summary>
    ''' <param name="sRootPath">First part of the path, for instance "My Documents"</param>
    ''' <param name="sPathCombineIfNew">Next part of the string if new file has to be created and saved, for instance: xxx_dir_Backup</param>
    ''' <param name="sPathAndNameAlreadySet">Variable path and name holding already the absolute path and name of the file. If it is empty (string.Empty) then sRootPath and sPathCombineIfNew is used instead!</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function SetGetPathFor_xx_FileMaybeGenerateFolder(ByVal sRootPath As String, sPathCombineIfNew As String, sPathAndNameAlreadySet As String) As String
        Dim sTargetPathANDFile As String
        ' In VB, Nothing compares equal to String.Empty, so Nothing also takes this branch.
        If sPathAndNameAlreadySet = String.Empty Then
            'standard configuration/XREP file must be used > combine strings and use *_dir_Backup folder 
            sTargetPathANDFile = Path.Combine(sRootPath, sPathCombineIfNew)
            Try
                If Not System.IO.Directory.Exists(sTargetPathANDFile) Then
                    ' CreateDirectory also creates any missing parent folders.
                    System.IO.Directory.CreateDirectory(sTargetPathANDFile)
                End If
                Return sTargetPathANDFile
            Catch ex As Exception
                Dim sMsgText = "It is not possible to reach the path: {" & sTargetPathANDFile & "}." _
                                      & vbNewLine _
                                      & "Possible causes: The path is not available because it is on a network drive and there is no network connection to it." _
                                      & vbNewLine _
                                      & "Please enable the network connection or make the path/folder available offline."

                ShowMessage.ShowMessage.ShowMsg(sMsgText, ShowMessage.ShowMsgImage.Critical, "Path not reachable", "Microsoft Sans Serif", 8)
                ' After the message, "C:\" is returned, so callers always receive a path.
                Return "C:\"
            End Try
        Else
            'Loaded configuration or XREP file, use path of it!
            Return IO.Path.GetDirectoryName(sPathAndNameAlreadySet)
        End If
    End Function

    ''' <summary>
    ''' Evaluate value of iValue: Each bit represents an element of the logbook entry. The greater iValue is, it corrupted more.
    ''' </summary>
    ''' <param name="i">Number which includes a corruption code in each bit</param>
    ''' <returns>Descriptionsstring</returns>
    ''' <remarks>0: no Error, Nonzero means an Error</remarks>
    Friend Function mod_Functions_GenTextForCorruptedLogbookEntries(ByVal i As Integer) As String
        Dim ilistCorruptionStrings As New List(Of String)
        Dim s As String = String.Empty
        Dim sCounter As String

        ilistCorruptionStrings.Clear()

        ' Bits 0 to 7 map to the fields in ascending order and higher bits add nothing. Example: i
        ' = &H41 gives "Entry corrupted! {USI Number, Date}".
        If CBool(i And &H1) Then
            ilistCorruptionStrings.Add("USI Number")
        End If

        If CBool(i And &H2) Then
            ilistCorruptionStrings.Add("Module Number")
        End If

        If CBool(i And &H4) Then
            ilistCorruptionStrings.Add("Entry")
        End If

        If CBool(i And &H8) Then
            ilistCorruptionStrings.Add("Error Code")
        End If

        If CBool(i And &H10) Then
            ilistCorruptionStrings.Add("Warning")
        End If

        If CBool(i And &H20) Then
            ilistCorruptionStrings.Add("Type")
        End If

        If CBool(i And &H40) Then
            ilistCorruptionStrings.Add("Date")
        End If

        If CBool(i And &H80) Then
            ilistCorruptionStrings.Add("Time")
        End If

        ' change List<string> to be a string
        For Each sCounter In ilistCorruptionStrings
            s += sCounter + ", "
        Next

        ' The Substring cuts the trailing ", " left by the loop.
        Return "Entry corrupted! {" & s.Substring(0, Math.Max(0, s.Length - 2)) & "}"

    End Function

    ''' <summary>
    ''' Suggest filename which may represent a devices type and load unit type. For instance DSA_MPS for DSA and a MPS unit tested. The file name looks this way: DSA_MPS_XREP.
    ''' </summary>
    ''' <returns>Suggested filename</returns>
    ''' <remarks></remarks>
    Friend Function mod_Functions_SuggestionForFileName() As String
        Dim sSuggestedFileName As String = String.Empty

        ' A loaded XPC7 file name wins over device and load names.
        If ProjectWideVariables.sXPC7File_PathAndName <> String.Empty Then
            sSuggestedFileName = Path.GetFileNameWithoutExtension(ProjectWideVariables.sXPC7File_PathAndName)
        Else
            If ProjectWideVariables.sPowerConverterDeviceName <> String.Empty Or ProjectWideVariables.sPowerConverterLoadName <> String.Empty Then
                ' "---" is treated like no selection. Example: device "DSA" with load "MPS" gives
                ' "DSA_MPS", and device "---" with load "MPS" gives "MPS".
                If ProjectWideVariables.sPowerConverterDeviceName <> String.Empty And ProjectWideVariables.sPowerConverterDeviceName <> "---" Then sSuggestedFileName = ProjectWideVariables.sPowerConverterDeviceName
                If ProjectWideVariables.sPowerConverterLoadName <> String.Empty And ProjectWideVariables.sPowerConverterLoadName <> "---" Then
                    If sSuggestedFileName <> String.Empty Then
                        sSuggestedFileName += "_"
                    End If
                    sSuggestedFileName += ProjectWideVariables.sPowerConverterLoadName
                End If
                ' If both names are empty or "---", the fallback name is used.
                If sSuggestedFileName = String.Empty Then
                    sSuggestedFileName = "UnnamedPowerSupplyUnit"
                End If
            Else
                sSuggestedFileName = "UnnamedPowerSupplyUnit"
            End If
        End If

        Return sSuggestedFileName
    End Function

    ''' <summary>
    ''' Helper function for format and color label in one step
    ''' </summary>
    ''' <param name="lblObjekt">Label to manipulate</param>
    ''' <param name="dValue">Value to display</param>
    ''' <param name="colPos">Color of label text if dValue >=0</param>
    ''' <param name="colNeg">Color of label text if dValue < 0</param>
    ''' <param name="sFormatString">Format string for string value</param>
    ''' <remarks></remarks>
    Friend Sub mod_Functions_FormatAndColorLabel(ByVal lblObjekt As Windows.Forms.Label, _
                                                      ByVal dValue As Double, _
                                                      ByVal colPos As Color, _
                                                      ByVal colNeg As Color, _
                                                      Optional ByVal sFormatString As String = "0.00", _
                                                      Optional ByVal sUnitString As String = "V")
        ' Zero takes colPos. Example: -1.234 with the defaults shows "-1.23V" in colNeg.
        If dValue < 0 Then
            lblObjekt.ForeColor = colNeg
        Else
            lblObjekt.ForeColor = colPos
        End If
        lblObjekt.Text = dValue.ToString(sFormatString) & sUnitString
    End Sub

    ''' <summary>
    ''' Helper function for format and color textbox in one step
    ''' </summary>
    ''' <param name="tbo">Textbox to manipulate</param>
    ''' <param name="dValue">Value to display</param>
    ''' <param name="colPos">Color of label text if dValue >=0</param>
    ''' <param name="colNeg">Color of label text if dValue < 0</param>
    ''' <param name="sFormatString">Format string for string value</param>
    ''' <remarks></remarks>
    Friend Sub mod_Functions_FormatAndColorTextBox(ByVal tbo As TextBox, _
                                                      ByVal dValue As Double, _
                                                      ByVal colPos As Color, _
                                                      ByVal colNeg As Color, _
                                                      Optional ByVal sFormatString As String = "0.00", _
                                                      Optional ByVal sUnitString As String = "V")
        ' Zero takes colPos, the same as for labels.
        If dValue < 0 Then
            tbo.ForeColor = colNeg
        Else
            tbo.ForeColor = colPos
        End If
        tbo.Text = dValue.ToString(sFormatString) & sUnitString
    End Sub

    'Only positive values or zero allowed
    Friend Function mod_Functions_CheckSmallerZero(ByVal Value As Integer) As Integer
        If Value < 0 Then
            Return 0
        End If
        Return Value
    End Function

    ''' <summary>
    ''' Set real time clock of MFU-Card
    ''' </summary>
    ''' <param name="dtDateTime">Data and time structure. All information is collected in one step.</param>
    ''' <remarks></remarks>
    Friend Sub mod_Functions_SetMFURealTimeClock(ByVal dtDateTime As Date)
        Dim uiTempValue As UInt32
        Dim sDataString As String

        ' DayOfWeek runs from Sunday = 0 to Saturday = 6.
        uiTempValue = System.Convert.ToInt32(dtDateTime.DayOfWeek)
        ' 14 digits, two each for weekday, day, month, year, hour (24-hour), minute and second.
        sDataString = uiTempValue.ToString("00") & dtDateTime.Day.ToString("00") & _
                      dtDateTime.Month.ToString("00") & mod_Functions_StringRight(dtDateTime.Year.ToString("00"), 2) & _
                      dtDateTime.Hour.ToString("00") & dtDateTime.Minute.ToString("00") & dtDateTime.Second.ToString("00")

        ' The command is addressed to USI 0, module 0.
        mod_Events_WriteIntoUSBSendBuffer(Nothing, New USICommunication("WR", 0, 0, "FSP240_SW_RealTimeClock", sDataString))
    End Sub

    Friend Sub mod_Functions_DelayInMilliSeconds(ByVal iInterval As Integer)
        ' DoEvents keeps the UI responsive, but other events, including user clicks, can run
        ' during the wait, so callers must cope with re-entry. An iInterval of zero or less
        ' returns at once.
        Dim swTime As New Stopwatch
        swTime.Start()
        While swTime.ElapsedMilliseconds < iInterval
            Application.DoEvents()
        End While
        swTime.Stop()
    End Sub

    ''' <summary>
    ''' Check a value to be mathematical in/out a range. if value is in the range, a defined color will be given back, otherwise a another one.
    ''' </summary>
    ''' <param name="dValue">Value to check</param>
    ''' <param name="dMaxValue">Max. value for check range</param>
    ''' <param name="dMinValue">Min. value for check range</param>
    ''' <param name="ColorValueOutOfBoundary">Color, if value is out of the boundary</param>
    ''' <param name="ColorValueInsideBoundary">Color, if value is inside of the boundary</param>
    ''' <returns></returns>
    Friend Function mod_Functions_CheckValueSetColor(ByVal dValue As Double, _
                                                     ByVal dMaxValue As Double, _
                                                     ByVal dMinValue As Double, _
                                                     ByVal ColorValueOutOfBoundary As Color, _
                                                     ByVal ColorValueInsideBoundary As Color) As Color

        ' Both bounds are inclusive. NaN counts as inside, because both comparisons are False.
        ' Note that the max argument comes before the min.
        If dValue > dMaxValue Or dValue < dMinValue Then
            Return ColorValueOutOfBoundary
        Else
            Return ColorValueInsideBoundary
        End If
    End Function

    Friend Function mod_Functions_ChooseColorDependantOnBooleanValue(ByVal bValue As Boolean, _
                                                                     ByVal ColorValueTrue As Color, _
                                                                     ByVal ColorValueFalse As Color) As Color
        If bValue = True Then
            Return ColorValueTrue
        Else
            Return ColorValueFalse
        End If
    End Function

    ''' <summary>
    ''' Check, if a bit of a number is set.
    ''' </summary>
    ''' <param name="ulNumValue">number to check the bits</param>
    ''' <param name="bBitPosition">bit number to check</param>
    ''' <returns></returns>
    Friend Function mod_Functions_CheckIfSpecificBitIsSet(ByVal ulNumValue As ULong, _
                                                   ByVal bBitPosition As Integer) As Boolean

        ' Valid positions are 0 to 63. Math.Pow gives powers of two exactly, and position 64 makes
        ' Convert.ToUInt64 throw an OverflowException. The bit is set only when the masked value
        ' equals the mask.
        If (ulNumValue And Convert.ToUInt64(Math.Pow(2, bBitPosition))) = Convert.ToUInt64(Math.Pow(2, bBitPosition)) Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Check, if a bit of a number is set.
    ''' </summary>
    ''' <param name="uiNumValue">number to check the bits</param>
    ''' <param name="bBitPosition">bit number to check</param>
    ''' <returns></returns>
    Friend Function mod_Functions_CheckIfSpecificBitIsSet(ByVal uiNumValue As UInteger, _
                                                   ByVal bBitPosition As Integer) As Boolean

        ' Valid positions are 0 to 31; position 32 makes Convert.ToUInt32 throw an
        ' OverflowException.
        If (uiNumValue And Convert.ToUInt32(Math.Pow(2, bBitPosition))) = Convert.ToUInt32(Math.Pow(2, bBitPosition)) Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Generate a specific bit value of deviceWare commands
    ''' </summary>
    ''' <param name="sBitPosition">Position of bit</param>
    ''' <param name="bBitValue">Value of bit</param>
    ''' <returns>2^sBitPosition if bBitValue = 1, 0 otherwise</returns>
    ''' <remarks></remarks>
    Friend Function mod_Functions_GenerateBitValue(ByVal sBitPosition As Integer, _
                                                   ByVal bBitValue As Boolean) As Long
        If bBitValue = True Then
            'Add bit value times position of bit value (2^sloop)
            Return Convert.ToInt64(Math.Pow(2, sBitPosition))
        End If

        'Bit not set > add nothing
        Return 0
    End Function

    ''' <summary>
    ''' The two capture masks of FSP011 for an interlock list longer than a Long holds, as the ADC 24 bits
    ''' forms write them: memorized mask first, then pending mask, one bit an interlock and the highest
    ''' interlock first; a set bit is an interlock whose capture is switched off.
    ''' </summary>
    Friend Function mod_Functions_GenerateCaptureInterlockMasks(ByVal InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1, _
                                                                ByVal iNumberOfInterlocks As Integer) As String
        Dim sCaptureMemorizedInterlockMask As String = ""
        Dim sCapturePendingInterlockMask As String = ""
        Dim lCaptureMemorizedInterlockNibble As Long = 0
        Dim lCapturePendingInterlockNibble As Long = 0

        For iInterlockBit As Integer = iNumberOfInterlocks - 1 To 0 Step -1
            InterlocklistControl.piInterlockBitIndex = iInterlockBit
            InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
            lCaptureMemorizedInterlockNibble += mod_Functions_GenerateBitValue(iInterlockBit Mod 4, Not InterlocklistControl.pbCaptureMemorizedInterlock)
            lCapturePendingInterlockNibble += mod_Functions_GenerateBitValue(iInterlockBit Mod 4, Not InterlocklistControl.pbCapturePendingInterlock)
            ' Four interlocks make one hex digit.
            If iInterlockBit Mod 4 = 0 Then
                sCaptureMemorizedInterlockMask &= mod_Convert_LongToHexString(lCaptureMemorizedInterlockNibble, 1)
                sCapturePendingInterlockMask &= mod_Convert_LongToHexString(lCapturePendingInterlockNibble, 1)
                lCaptureMemorizedInterlockNibble = 0
                lCapturePendingInterlockNibble = 0
            End If
        Next
        Return sCaptureMemorizedInterlockMask & sCapturePendingInterlockMask
    End Function


    ''' <summary>
    ''' Extract 4bit value of higher value and convert it to the value
    ''' </summary>
    ''' <param name="ulInputValue">Input data</param>
    ''' <param name="iPosOfFirstNibbleBit">Position of first bit of desired nibble (LSB-First!)</param>
    ''' <returns>Nibble value in decimal</returns>
    ''' <remarks>LSB First, e.g. &HXXXX XXXX: Nibble 0: iPosOfFirstNibbleBit=0, Nibble 6, iPosOfFirstNibbleBit = 24!</remarks>
    Friend Function mod_Functions_ExtractNibbleAndGetItsValueAsInteger(ByVal ulInputValue As ULong, _
                                                                       ByVal iPosOfFirstNibbleBit As Integer) As Integer

        'hex(nibble 0): &H0000 000F(0), &H0000 0010(16), &H0000 0020(32), &H0000 0040(64), &H0000 0080(128)
        'hex(nibble 1): &H0000 0F00(0), &H0000 1000(16), &H0000 2000(32), &H0000 4000(64), &H0000 8000(128)
        'hex(nibble 2): &H000F 0000(0), &H0010 0000(16), &H0020 0000(32), &H0040 0000(64), &H0080 0000(128)
        'hex(nibble 3): &H0F00 0000(0), &H1000 0000(16), &H2000 0000(32), &H4000 0000(64), &H8000 0000(128)
        Dim lMask As Long
        Dim lMaskedValue As Long

        ' Example: ulInputValue = &H1234 and iPosOfFirstNibbleBit = 4 give mask &HF0, masked value
        ' &H30 and result 3. The position need not be a multiple of 4.
        lMask = Convert.ToInt64(15 * Math.Pow(2, iPosOfFirstNibbleBit))
        ' Convert.ToInt64 throws an OverflowException for a ULong above Int64.MaxValue, so the top
        ' bit of ulInputValue must be clear.
        lMaskedValue = Convert.ToInt64(ulInputValue) And lMask
        ' The masked value is a multiple of 2^iPosOfFirstNibbleBit, so the division leaves no
        ' fraction.
        Return Convert.ToInt32(lMaskedValue / Math.Pow(2, iPosOfFirstNibbleBit))

    End Function

    ''' <summary>
    ''' Generate QR-Code as an bitmap
    ''' </summary>
    ''' <param name="sText2Display">Text which gets pasted in the image that will display the QR code. It is the "original text" in code words</param>
    ''' <param name="sText2Code">Text which gets coded into the QR code. It is a series of codeword</param>
    ''' <returns>Bitmap, containing the QR code. All other informations are added before.</returns>
    ''' <remarks>sText2Display has to be way shorter than sText2Code</remarks>
    Friend Function mod_Functions_GenQR(ByVal sText2Display As String, ByVal sText2Code As String, _
                                        ByVal iPboW As Integer, ByVal iPboH As Integer) As Image

        Dim qrCodeEncoder As New MessagingToolkit.QRCode.Codec.QRCodeEncoder
        Dim g As Graphics
        Dim img As Image
        Dim imgQR As Image
        Dim bRect As New SolidBrush(Color.Black)
        Dim oFont As New Font("Arial Narrow", 7.8, FontStyle.Regular)

        ' Set Encoder
        qrCodeEncoder.QRCodeErrorCorrect = MessagingToolkit.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.L
        ' Scale 1 gives one pixel per QR module. Error correction L leaves the most room for data,
        ' and byte mode accepts any characters.
        qrCodeEncoder.QRCodeScale = 1
        qrCodeEncoder.QRCodeVersion = 0
        qrCodeEncoder.QRCodeEncodeMode = MessagingToolkit.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
        qrCodeEncoder.QRCodeBackgroundColor = Color.White

        ' Generate QR Code
        imgQR = qrCodeEncoder.Encode(sText2Code)

        ' Create Image object
        img = New Bitmap(iPboW, iPboH)
        g = Graphics.FromImage(img)

        ' Draw Text
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        g.TextContrast = 0

        g.DrawString(sText2Display, oFont, Brushes.Black, 1, 10)

        ' Draw QR-Code
        If Not imgQR Is Nothing Then
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(imgQR, 65, 5, imgQR.Width, imgQR.Height)
        End If

        g.Dispose()
        oFont.Dispose()
        bRect.Dispose()
        If Not imgQR Is Nothing Then
            imgQR.Dispose()
        End If

        Return img
    End Function

    Friend Sub mod_Functions_OpenEncriptedXREP(ByVal sXREPFileName As String, ByVal bACU_ModuleOrPSU As Boolean)
        Dim bIsXREPFileEncrypted As Boolean = True
        Dim bReturnValue As Boolean = False

        ' A file counts as plain text if any line holds either marker; a file with neither marker
        ' is handled as encrypted. The whole file is read into memory for this check.
        For Each sString In File.ReadAllLines(sXREPFileName)
            If sString.Contains("PowerConfigAdvanced_ReportFile_XREP") Or sString.Contains("Power_Config_Advanced_Configuration_Report_File") Then
                bIsXREPFileEncrypted = False
                Exit For
            End If
        Next

        If bIsXREPFileEncrypted = False Then
            'File is saved as plain text XREP file
            bReturnValue = mod_XMLHandling_LoadXREPFile(sXREPFileName)
        Else
            'File is encrypted. It should be decrypted, copy them into a temporary file (but now in local folder of user and in a PCA folder).
            'Don't load an encrypted file out of the actual project folder!!!
            Dim sTempDecryptedXREPFileName As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced\" & Path.GetFileName(sXREPFileName)
            'Decrypt it
            DecryptFile(sXREPFileName, sTempDecryptedXREPFileName, "<decryption-password>")

            ' Save XREP filename, which was temporarily bypsassed
            Dim savedXREPFileName As String = sXREPFileName
            ' Load Parameters from Config-Report-File (XREP) with the same name
            bReturnValue = mod_XMLHandling_LoadXREPFile(sTempDecryptedXREPFileName)
            ' Correct XREP-filename after loading
            sXREPFileName = savedXREPFileName
            ' Delete temp file after loading
            File.Delete(sTempDecryptedXREPFileName)
        End If

        'In both cases: save the file with a viable path
        ProjectWideVariables.sXREPFile_PathAndName = sXREPFileName

        'Event will decide the parameters and situations to go defined by it.
        If bACU_ModuleOrPSU = False Then
            RaiseEvent evt_modFunctions_To_frmMain_mnuToolsAcceptanceTest_Click(Nothing, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Function returns a bit mask of the USIs which hold at least one defined module, as hexadecimal string.
    ''' </summary>
    ''' <returns>Defined USIs as hexadecimal string</returns>
    ''' <remarks></remarks>
    Friend Function mod_Functions_CheckDefinedUSI() As String
        Dim sReturnString As String = ""
        Dim bModuleExists As Boolean = False
        Dim lDefinedUSI As Long = 0

        ' USIs 1 to 10 with module slots 1 to 8 each; a USI counts as defined once any slot holds
        ' a module type other than nothing.
        For i As Integer = 1 To 10
            For iChecks As Integer = 1 To 8
                If FriendGlobal_strctModuleInfo(i, iChecks).MinRequirementsForPCA.iPCAModuleTypeNumber <> enum_PCAModuleTypeNumber.cPCAModuleType_Disabled Then
                    bModuleExists = True
                    Exit For
                End If
            Next
            If bModuleExists Then
                ' Prepending puts USI 1 at the right end of the string, so USI n ends up as bit
                ' n-1.
                sReturnString = "1" + sReturnString
                bModuleExists = False
            Else
                sReturnString = "0" + sReturnString
            End If
        Next

        ' calculate DefinedUSI value
        For i = 0 To sReturnString.Length - 1
            If sReturnString(sReturnString.Length - 1 - i) = "1" Then
                lDefinedUSI += mod_Functions_GenerateBitValue(i, True)
            End If
        Next

        ' Ten USIs need at most ten bits, so lDefinedUSI never exceeds 1023.
        Return mod_Convert_LongToHexString(lDefinedUSI, 4)

    End Function

    ''' <summary>
    ''' Check, if a string is wider than a label and shorten it, if necessary.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Function mod_Functions_ShortenLabelText(ByVal lbl As Windows.Forms.Label, Optional ByVal slt As String = "") As String
        'slt is the word to shorten, used for testing. The testing value has to be adapted to the label value.
        'e.g. label.text = sLabelTextX yields in testing value slt instead of sLabelTextX

        Dim sShortenedText As String
        ' An empty slt means the label's own text is measured.
        If slt = "" Then
            sShortenedText = lbl.Text
        Else
            sShortenedText = slt
        End If

        If TextRenderer.MeasureText(sShortenedText, lbl.Font).Width > lbl.Width Then
            ' Characters are dropped one at a time until the text fits, then the last two are
            ' replaced by "..". The label itself is not changed.
            While TextRenderer.MeasureText(sShortenedText, lbl.Font).Width > lbl.Width
                sShortenedText = sShortenedText.Remove(sShortenedText.Length - 1, 1)
            End While
            sShortenedText = sShortenedText.Remove(sShortenedText.Length - 2, 2) + ".."
        End If

        mod_Functions_ShortenLabelText = sShortenedText
    End Function
End Module
End Namespace
