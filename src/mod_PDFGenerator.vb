' Builds the PDF test report of an acceptance test with iTextSharp, either for a power converter
' test or for a single module test. mod_PDFGenerator_cmdCreatePDF asks for the target file and
' then calls the matching report builder twice. The first pass writes the file and records the
' page count in iTotalNrPages. The second pass writes it again, so that every footer can print
' "Page n/N". Both builders share module-level state with the small drawing helpers: the Document,
' the PdfWriter, the FileStream, the direct content CB and the page counter, which the
' line-wrapping helper also advances when it starts a page. All helpers take y as a distance from
' the top of the page and flip it as ciYPosMax minus y, because PDF coordinates start at the
' bottom left. A page is ended by writing its footer with the current iPageCounter, stepping the
' counter and calling NewPage. The last page gets its footer without a step, so the counter then
' equals the page count.
#Region " Imports "

Imports iTextSharp.text
Imports iTextSharp.text.pdf

Imports System.IO

Imports ShowMessage
Imports ShowMessage.ShowMessage

#End Region 'Imports

Namespace Power_Config_Advanced
#Region " Declaration and Functions "

Friend Module mod_PDFGenerator

#Region " Variables "

    ''' <summary>
    ''' Direct content of the current writer. Every drawing helper writes through it, so the helpers
    ''' may only run after a builder has set it from Writer.DirectContent following oDoc.Open, and
    ''' before that document is closed.
    ''' </summary>
    Private CB As PdfContentByte
    ''' <summary>
    ''' Document of the running pass. Each builder creates a new one, the logo and picture steps add
    ''' images to it, and calling NewPage on it ends the current page.
    ''' </summary>
    Private oDoc As Document = Nothing
    ''' <summary>
    ''' PdfWriter that GetInstance binds to oDoc and fsPDFFile. It is closed after the document at
    ''' the end of a pass.
    ''' </summary>
    Private Writer As PdfWriter = Nothing
    ''' <summary>
    ''' The report file. iTextSharp.LGPLv2.Core's Close leaves the stream it was handed open, so it is
    ''' closed here after the writer; the second pass could not open the file otherwise.
    ''' </summary>
    Private fsPDFFile As FileStream = Nothing
    ''' <summary>
    ''' Number of the page being written. It starts at 1 in each builder, WriteFooter prints it, and
    ''' it is stepped whenever a page is ended, including inside
    ''' mod_PDFGenerator_WriteMultiTextLines.
    ''' </summary>
    Dim iPageCounter As Integer

    ''' <summary>
    ''' Page count kept from the previous builder pass and printed as the total in every footer. It
    ''' is 0 until a first pass has finished, so footers written during a first pass show 0 or the
    ''' count of an earlier report. The second pass then rewrites the file with the count that the
    ''' first pass found.
    ''' </summary>
    Dim iTotalNrPages As Integer = 0

    ''' <summary>
    ''' Set by the progress bar's close event. When it is True after both passes, cmdCreatePDF
    ''' resets it and does not dispose the form.
    ''' </summary>
    Private bProgressBarClosedManually As Boolean = False

    '-----------------------------------------------------------------------------------------------------------------------------
    ' Structure holding attributes of XREP file
    '-----------------------------------------------------------------------------------------------------------------------------
    Structure strct_AdditonalFromXREPFileAboutThePSU
        ''' <summary>
        ''' All fields are strings. The builders set each one to String.Empty before
        ''' mod_XMLHandling_GetAdditonalInfoFromXREPFileForPDFReport fills them. The power converter
        ''' report converts the accuracy base, exponent and calculation and the transducer ratio to
        ''' numbers, so text there that does not convert throws and ends that pass through its
        ''' Catch.
        ''' </summary>
        Dim sName As String
        Dim sManufacturerNumber As String
        Dim sDrawingNumber As String
        Dim sSerialNumber As String
        Dim sAID As String
        Dim sDCCT10Volts As String
        Dim sInomPositive As String
        Dim sIminPositive As String
        Dim sImaxPositive As String
        Dim sInomNegative As String
        Dim sIminNegative As String
        Dim sImaxNegative As String
        Dim sAccuracyBase As String
        Dim sAccuracyExponent As String
        Dim sAccuracyCalculation As String
        Dim sMaxRampUp As String
        Dim sMaxRampDown As String
        Dim sMaxFlattop As String
        Dim sMaxRepetitionRate As String
        Dim sUd10VValue As String
        Dim sUdOpenCircuit As String
        Dim sH2OFlow As String
        Dim sIp10VValue As String
        Dim sTransducerRatio As String
        Dim sIPBurden As String
        Dim sIEarthBurden As String
        ''' <summary>
        ''' Printed unchanged as the test date and the test time on the first page of both reports.
        ''' </summary>
        Dim sFileDate As String
        Dim sFileTime As String
    End Structure

    '-----------------------------------------------------------------------------------------------------------------------------
    ' Constantes (Page format)
    '-----------------------------------------------------------------------------------------------------------------------------

    'iTextSharp uses points as unitlength but PostScript point (pt) are 1/72 inch --> 2.54cm / 72 = 0.035cm

    Const ciYPosMax As Integer = 842 '11.69 inch x 72 = 842Pts (iTextSharp uses Yc + StringHight Keep in mind that iTextSharp uses the bottom left hand corner as its reference.)
    ''' <summary>
    ''' Top-based y at or past which the power converter report starts a new page before writing the
    ''' next test case. It leaves 160 points up to ciYPosLastTextLine for the test case block that
    ''' follows.
    ''' </summary>
    Const ciYPosCreateNextPage As Integer = 640 '520
    ''' <summary>
    ''' Top-based y of the first text row on each page: 62 points below the top edge, which is a
    ''' baseline 780 points above the bottom.
    ''' </summary>
    Const ciYPosFirstTextLine As Integer = 62
    ''' <summary>
    ''' Rows at or past this y, which is 42 points above the bottom edge, go to a new page. This
    ''' applies in mod_PDFGenerator_WriteMultiTextLines and in the module report's test case loop.
    ''' </summary>
    Const ciYPosLastTextLine As Integer = 800 '720
    ''' <summary>
    ''' Footer baseline: 842 minus 820 puts it 22 points above the bottom edge, below the last text
    ''' row.
    ''' </summary>
    Const ciYPosFooter As Integer = 820 '720
    ''' <summary>
    ''' A4 width in points (8.27 inch times 72). It is also passed as the x of right-aligned status
    ''' text, where the x is not used.
    ''' </summary>
    Const ciXPosMax As Integer = 595 '550
    ''' <summary>
    ''' x of the left column, the labels, the separator lines and the logo. The Document's left
    ''' margin of 25 is derived from it; drawing through CB ignores document margins.
    ''' </summary>
    Const ciLeftMargin As Integer = 60 '30
    Const ciTabStopSoftwareInformation As Integer = 215

    ''' <summary>
    ''' 595 / 2 is 297.5, and turning it into an Integer rounds half to even, giving 298. That is
    ''' the x of the value column in label and value pairs.
    ''' </summary>
    Const ciXPosMiddleOfPage As Integer = ciXPosMax / 2

    ''' <summary>
    ''' Right end of separator lines. Right-aligned text ends here, and the footer's page number
    ''' starts 40 points before it.
    ''' </summary>
    Const ciRightMargin As Integer = 550 '535 iTextSharp uses the bottom left hand corner as its reference
    ''' <summary>
    ''' Wrap width, in characters, for the descriptions and comments handed to
    ''' mod_PDFGenerator_WriteMultiTextLines.
    ''' </summary>
    Const ciMaxCharPerLine As Integer = 110 '100 '94
    ''' <summary>
    ''' Row spacing for 10 point text: each text line advances the top-based cursor by 12 points.
    ''' </summary>
    Const ciCRLFTextSize10 As Integer = 12

    'testcases page layout
    Const ciYPosTestCasesHeadLines As Integer = 65
    ''' <summary>
    ''' Both test case constants are passed as x positions. The headings Mode, Description,
    ''' Comments, Status and Result start at 65, and their content, including wrapped text, starts
    ''' at 70.
    ''' </summary>
    Const ciYPosTestCasesContent As Integer = 70

    ''' <summary>
    ''' Unscaled size of the most recent test case picture. It is read before scaling to decide the
    ''' caps of 490 high and 714 or 738 wide.
    ''' </summary>
    Private sglPicHeight As Single
    Private sglPicWidth As Single

#End Region 'Variables

#Region " Events "

#Region " -Private Form Events- "

    ' Form1_Paint event 
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)

        'Create a couple Font objects.
        Dim font1 As System.Drawing.Font = New System.Drawing.Font("Courier New", 8)
        Dim font2 As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 10, System.Drawing.FontStyle.Bold)

        'Measure the width of the string with both fonts
        Dim size As SizeF = New SizeF()
        size = e.Graphics.MeasureString("How wide is this string?", font1)
        size = e.Graphics.MeasureString("How wide is this string?", font2)

    End Sub 'Form1_Paint

#End Region '-Private Form Events-

#Region " -Form ProgressBar Events- "

    ' Event from form to delegate the Handling of the OnItemDone 
    Private Sub frm_ProgressBar_evts_evt_frm_ProgressBar_Closed(ByVal sender As Object, ByVal e As ProgressBarEventArgs) Handles frm_ProgressBar_evts.evt_frm_ProgressBar_Closed

        ' Copies the close flag from the form's event arguments. cmdCreatePDF reads it once both
        ' passes are done to decide whether the form still has to be disposed.
        bProgressBarClosedManually = e.bShowWarningBeforeClose 'Control whether PDF report is completed or not

    End Sub 'frm_ProgressBar_evts_evt_frm_ProgressBar_Closed

#End Region '-Form ProgressBar Events-

#End Region 'Events

#Region " Private Members "

    ''' <summary>
    ''' WithEvents lets the Handles clause above receive the Closed event of whichever progress bar
    ''' form is assigned here.
    ''' </summary>
    Private WithEvents frm_ProgressBar_evts As frm_ProgressBar  'ProgressBar form which logs the progress

#End Region 'Private Members

#Region " Methods "

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Asks for the name of the report file and creates the PDF report
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    '''
    Friend Function mod_PDFGenerator_cmdCreatePDF(ByVal bAllTestCasesPassedSuccessfully As Boolean) As Boolean

        ' The dialog is filled before the wait loop below and shown only once no progress bar is
        ' open.
        Dim dlgSaveFileDialog As New SaveFileDialog
        Dim sAddToFileNameIfError As String = String.Empty

        ' Suffix for failed reports. It is used in the proposed name and, after the dialog, added
        ' to a name that the user typed without it.
        If bAllTestCasesPassedSuccessfully = False Then sAddToFileNameIfError = "_FAILED"

        'Show Save dialog with same name as the test file name and with extension *.pdf
        With dlgSaveFileDialog
            ' Proposes the folder of the loaded configuration file as the place for the report.
            .InitialDirectory = Path.GetDirectoryName(ProjectWideVariables.sXREPFile_PathAndName)

            .Filter = "PDF (*.pdf)|*.pdf"

            ' Non-module tests propose the configuration file's base name, so "Unit.xrep" gives
            ' "Unit.pdf" or "Unit_FAILED.pdf".
            If clsAcceptanceTest.sProcedure <> "Module" Then
                .FileName = Path.GetFileNameWithoutExtension(ProjectWideVariables.sXREPFile_PathAndName) & sAddToFileNameIfError & ".pdf"
            Else

                Select Case clsAcceptanceTest.sModuleUnderTest

                    ' For these three modules the proposal also carries the FG number and the
                    ' module serial number: base "Unit", FG "12" and serial "34" give
                    ' "Unit_FG12_SN34.pdf". For any other module the name field stays empty.
                    Case "ADC18b-HP", "ICM", "MFU-SE"

                        .FileName = Path.GetFileNameWithoutExtension( _
                        ProjectWideVariables.sXREPFile_PathAndName) & "_FG" & clsAcceptanceTest.XTIDFileData.sFGNumber & _
                        "_SN" & clsAcceptanceTest.sModuleSerialNumber & sAddToFileNameIfError & ".pdf"

                End Select 'Select Case clsAcceptanceTest.sModuleUnderTest

            End If 'If clsAcceptanceTest.sProcedure = "Module" Then

            .Title = "PDF-File"
            ' With DereferenceLinks off, choosing a shortcut returns the shortcut's own path
            ' rather than its target.
            .DereferenceLinks = False

        End With 'dlgSaveFileDialog

        'Check if progressbar is on screen. If so, wait until close
        While mod_Functions_FormIsOpened("frm_ProgressBar") = True

            ' Pumps window messages while a form named frm_ProgressBar is open, so that form can
            ' finish and close before the save dialog appears.
            Application.DoEvents()

        End While

        ' Becomes True only when the second, final pass succeeds. It decides whether the finished
        ' file is opened.
        Dim bReadyWithPDFGeneration As Boolean = False

        If dlgSaveFileDialog.ShowDialog() = DialogResult.OK Then

            'Check if Filename contains "_FAILED"
            With dlgSaveFileDialog

                ' When failed test cases exist and the chosen name lacks the suffix, the suffix
                ' goes in before the extension: "C:\R\Unit.pdf" becomes "C:\R\Unit_FAILED.pdf".
                ' The text inserted is sAddToFileNameIfError, which is empty when the caller
                ' reported that all test cases passed.
                If .FileName.Contains("_FAILED") = False And clsAcceptanceTest.iNumberOfFailedTestCases <> 0 Then

                    .FileName = .FileName.Substring(0, (.FileName.Length - Path.GetExtension(.FileName).Length)) & sAddToFileNameIfError & Path.GetExtension(.FileName)

                End If

            End With 'dlgSaveFileDialog

            'Display progressbar
            frm_ProgressBar_evts = New frm_ProgressBar(New ProgressBarEventArgs(8, _
                                                                                "Please wait...", _
                                                                                100, _
                                                                                0, _
                                                                                "Generating PDF report file", _
                                                                                False, _
                                                                                True), _
                                                                                0, 0)

            'First set boolean to true to calculate number of pages
            Dim bCalculateTotalNumberOfPages As Boolean = True
            ' Each builder runs twice on the same file. The first pass, with the flag True, stores
            ' the page count in iTotalNrPages. The second, with the flag False, overwrites the
            ' file with footers that print that total. The second pass runs only if the first
            ' returned True.
            Dim bPDFGenerated As Boolean = False

            If clsAcceptanceTest.sProcedure <> "Module" Then
                'Call Sub to create PDF report file for Power Converter tests
                bPDFGenerated = mod_PDFGenerator_Generate_PowerConverterTestPDFReport(dlgSaveFileDialog.FileName, bCalculateTotalNumberOfPages)

                bCalculateTotalNumberOfPages = False

                ' The result of the second pass alone decides whether the report counts as
                ' finished.
                If bPDFGenerated = True Then bReadyWithPDFGeneration = mod_PDFGenerator_Generate_PowerConverterTestPDFReport(dlgSaveFileDialog.FileName, bCalculateTotalNumberOfPages)

            Else
                'Call Sub to create PDF report file for ACU Module tests
                bPDFGenerated = mod_PDFGenerator_Generate_ModuleTestPDFReport(dlgSaveFileDialog.FileName, bCalculateTotalNumberOfPages)

                bCalculateTotalNumberOfPages = False

                If bPDFGenerated = True Then bReadyWithPDFGeneration = mod_PDFGenerator_Generate_ModuleTestPDFReport(dlgSaveFileDialog.FileName, bCalculateTotalNumberOfPages)

            End If

            'Only dispose if PDF report generated/completed fully
            If bProgressBarClosedManually = True Then

                'Page was closed manually
                bProgressBarClosedManually = False

            Else

                'Page generation completed --> close ProgressBar and dispose object
                If Not frm_ProgressBar_evts Is Nothing Then
                    frm_ProgressBar_evts.pbShowWarningBeforeClose = False 'No warning needed because PDF report is generated
                    ' Reached when the close handler left bProgressBarClosedManually False. In the
                    ' other branch the flag is reset, so the next report starts from False.
                    frm_ProgressBar_evts.Dispose()
                End If

            End If 'If bProgressBarClosedManually = True Then

            'Open PDF file (after the progress bar is gone, as there may be no viewer to start), only if it was written
            If bReadyWithPDFGeneration Then
                Try
                    ' Passing the .pdf path lets the operating system open it with the program
                    ' associated with that extension.
                    Process.Start(dlgSaveFileDialog.FileName)
                Catch exc As System.ComponentModel.Win32Exception
                    ' No viewer could be started (always so under Mono): say where the PDF was saved.
                    ShowMsg("The PDF report was saved as " & dlgSaveFileDialog.FileName & "." & vbCrLf & "No PDF viewer could be started (" & exc.Message & ").", ShowMsgImage.Information, "PDF report saved")
                End Try
            End If

        End If 'if dialog ok

        dlgSaveFileDialog = Nothing

    End Function 'mod_PDFGenerator_cmdCreatePDF

    ''' <summary>
    ''' Writes a single line into the PDF file
    ''' </summary>
    Friend Sub mod_PDFGenerator_WriteSingleTextLine(ByVal sText As String, _
                                                    ByVal iXPos As Integer, _
                                                    ByRef iYPos As Integer, _
                                                    ByVal iCRLFOffsetToNextLine As Integer, _
                                                    ByVal iSize As Integer, _
                                                    ByVal bBold As Boolean, _
                                                    Optional ByVal bRightAligned As Boolean = False)

        'Check that text argument contains something
        If sText.Length > 0 Then

            ' A text of length zero draws nothing, yet the cursor still moves by
            ' iCRLFOffsetToNextLine, so callers can pass "" to leave a gap. A text that is Nothing
            ' would throw on Length. Appending " " to a value, as several callers do, turns
            ' Nothing into a one-space string. The font is created anew on every call, from the
            ' Windows fonts folder when TIMES.TTF exists there.
            Dim fntTimesNewRomanBase As BaseFont

            ' Define font to use
            ' Where there is no Windows fonts folder (Mono on Linux), iTextSharp's built-in Times is
            ' used, as the footer does; it has CP1252 only, so a symbol such as Ω does not print there.
            If Not File.Exists(Environment.GetEnvironmentVariable("Windir") & "\fonts\" & "TIMES.TTF") Then
                fntTimesNewRomanBase = BaseFont.CreateFont(If(bBold, BaseFont.TIMES_BOLD, BaseFont.TIMES_ROMAN), BaseFont.CP1252, BaseFont.NOT_EMBEDDED)
            ElseIf bBold Then
                ' IDENTITY_H with the embedded TrueType file writes glyphs by Unicode, so
                ' characters outside CP1252, such as the Ω after the resistance values, can print.
                fntTimesNewRomanBase = BaseFont.CreateFont(Environment.GetEnvironmentVariable("Windir") & "\fonts\" & "TIMESBD.TTF", _
                                                           BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
            Else
                fntTimesNewRomanBase = BaseFont.CreateFont(Environment.GetEnvironmentVariable("Windir") & "\fonts\" & "TIMES.TTF", _
                                                           BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
            End If

            ' Text drawing needs BeginText and EndText around it, and each call opens and closes
            ' its own text object.
            CB.BeginText()
            CB.SetFontAndSize(fntTimesNewRomanBase, iSize)

            If bRightAligned = False Then
                ' Left-aligned text starts at iXPos with its baseline at 842 minus iYPos, so an
                ' iYPos of 62 puts it 780 points above the bottom.
                CB.SetTextMatrix(iXPos, ciYPosMax - iYPos)
            Else
                ' Right-aligned text ignores iXPos and ends at ciRightMargin. A string 60.4 points
                ' wide at the given size is rounded to 60 and starts at x 490.
                CB.SetTextMatrix(ciRightMargin - Convert.ToInt32(fntTimesNewRomanBase.GetWidthPoint(sText, iSize)), ciYPosMax - iYPos)
            End If

            CB.ShowText(sText)

            CB.EndText()

        End If 'If sText.Length > 0 Then

        ' offset for next line
        iYPos += iCRLFOffsetToNextLine

    End Sub 'mod_PDFGenerator_WriteSingleTextLine

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Creates a footer on any page. The footer contains a coparation line and the 
    ''' page numer. This is called before every NewPage as well as at the end of the
    ''' document.
    ''' </summary>
    ''' <param name="iPageNumber">page number</param>
    ''' <param name="sPDFPathAndFileName">path + name of reportfile</param>
    ''' --------------------------------------------------------------------------------
    '''
    Friend Sub mod_PDFGenerator_WriteFooter(ByVal iPageNumber As Integer, ByVal sPDFPathAndFileName As String)

        Dim fntFooterBase As BaseFont

        ' The footer uses the built-in Times with CP1252 and no embedding, so it needs no font
        ' file.
        fntFooterBase = BaseFont.CreateFont(BaseFont.TIMES_ROMAN, BaseFont.CP1252, BaseFont.NOT_EMBEDDED)

        CB.BeginText()
        CB.SetFontAndSize(fntFooterBase, 8)
        ' The footer line sits 22 points above the bottom edge at the left margin. It shows the
        ' report's file name with the date and time of this pass.
        CB.SetTextMatrix(ciLeftMargin, ciYPosMax - ciYPosFooter)
        CB.ShowText(Path.GetFileName(sPDFPathAndFileName) & " - " & DateTime.Now.ToString("dd.MM.yyyy") & " / " & DateTime.Now.ToString("HH:mm"))
        CB.SetTextMatrix(ciRightMargin - 40, ciYPosMax - ciYPosFooter)
        ' Shows text such as "Page 3/12", starting 40 points left of the right margin. The total
        ' is iTotalNrPages from the previous pass.
        CB.ShowText("Page " & iPageNumber & "/" & iTotalNrPages)
        CB.EndText()

    End Sub 'mod_PDFGenerator_WriteFooter

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Draws a circle
    ''' </summary>
    ''' <param name="iX1">x-offset of center</param>
    ''' <param name="iY1">y-offset of center</param>
    ''' <param name="iR">radius</param>
    ''' --------------------------------------------------------------------------------
    '''
    Private Sub mod_PDFGenerator_DrawCircle(ByVal iX1 As Integer, ByVal iY1 As Integer, ByVal iR As Integer)
        'Param iX1, iY1 = Coordinate of center; iR = radius

        ' Draw Circle
        CB.Circle(iX1, ciYPosMax - iY1, iR)
        ' A circle path is only drawn once stroked. Nothing fills it, so the option circles stay
        ' empty.
        CB.Stroke() 'Borders of rectangle/circle are visible

    End Sub 'mod_PDFGenerator_DrawCircle

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Draws a line
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    '''
    Private Sub mod_PDFGenerator_DrawLine(ByVal iX1 As Integer, ByVal iY1 As Integer, ByVal iX2 As Integer, ByVal iY2 As Integer)
        'Param iX1, iY1 = Coordinates of beginning; iX2, iY2 = Coordinates of end
        ' Draw line
        CB.MoveTo(iX1, ciYPosMax - iY1)
        ' Both ends are given top-based and flipped, so DrawLine(60, 102, 550, 102) draws a
        ' horizontal rule 740 points above the bottom edge.
        CB.LineTo(iX2, ciYPosMax - iY2)
        CB.Stroke()

    End Sub 'mod_PDFGenerator_DrawLine

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Add IXTADOR Logo 
    ''' </summary>
    ''' <param name="iX">horizontal offset (x)</param>
    ''' <param name="iY">vertical offset (y)</param>
    ''' <param name="bLeftJustified">alignment</param>
    ''' --------------------------------------------------------------------------------
    '''
    Private Sub mod_PDFGenerator_DrawIXTADORLogo(ByVal iX As Integer, ByVal iY As Integer, ByVal bLeftJustified As Boolean)


        Dim GSILOGO As Image 'iTextSharp.text.Image

        ' The logo comes from the application resources and is handed to iTextSharp as JPEG data.
        GSILOGO = SystemDrawingImage.GetInstance(My.Resources.IXTADORLogo, System.Drawing.Imaging.ImageFormat.Jpeg)

        'now the GSILOGO Image needs to be scaled to 70 percent of its original size
        GSILOGO.ScalePercent(70)

        If bLeftJustified = True Then
            ' After ScalePercent, Height and Width still give the unscaled size, so the factor 0.7
            ' is applied again. SetAbsolutePosition takes the lower left corner in bottom-based
            ' points. For iY 42 and a logo 100 points tall, the bottom is at 800 minus 70, which
            ' is 730, so the top edge sits 42 points below the page top.
            GSILOGO.SetAbsolutePosition(iX, (ciYPosMax - iY) - (GSILOGO.Height * 0.7))
        Else
            ' When right-justified, iX marks the logo's right edge, and the scaled width is
            ' subtracted from it to find the left edge.
            GSILOGO.SetAbsolutePosition(iX - Convert.ToInt32(GSILOGO.Width * 0.7), (ciYPosMax - iY) - (GSILOGO.Height * 0.7))
            GSILOGO.SetAbsolutePosition(iX - Math.Truncate(GSILOGO.Width * 0.7), (ciYPosMax - iY) - (GSILOGO.Height * 0.7))
        End If

        'add the GSILOGO to the pdf doc
        oDoc.Add(GSILOGO)

    End Sub 'mod_PDFGenerator_DrawIXTADORLogo

#End Region 'Methods

#Region " Power Converter Test Report "

    ''' <summary>
    ''' Builds the power converter report in one pass: a cover page, a general information page, a
    ''' software and firmware page, the test case pages with optional picture pages, and an overall
    ''' results page. It returns False when an exception reached the outer Catch, and in that case
    ''' the page count is not stored. The caller passes True on the counting pass and False on the
    ''' final one.
    ''' </summary>
    Friend Function mod_PDFGenerator_Generate_PowerConverterTestPDFReport(ByVal sPDFPathAndFileName As String, ByVal bCalculateTotalNumberOfPages As Boolean) As Boolean

        'Local Variables 
        Dim PowerConverterTestCasesGroupsList As New List(Of String)
        ' The four arrays hold the split instrument list, the two representative lists and the
        ' words of one instrument entry. The representative arrays are read again for the
        ' signature block on the last page.
        Dim bMeasuredValueArray As String()
        Dim bInstrumentsRepresentativeArray As String()
        Dim bClientRepresentativeArray As String()
        Dim bInstrumentInfo As String()

        Dim iIndex As Integer = 0
        Dim ilstTestCasesCount As Integer = 0

        Dim XREPAdditonalInfoData As strct_AdditonalFromXREPFileAboutThePSU = Nothing
        Dim sXREPFileTypeNameList As List(Of String) = Nothing 'Contains PCA Type + driver type + cards name
        ' Positions of marker strings found in one firmware line; -1 means the marker was not
        ' found.
        Dim iFrmIndex As Integer = -1
        Dim iDriverIndex As Integer = -1
        Dim bOpenXREPFileSuccessfully As Boolean = False

        Dim bAllTestCasesPassed As Boolean = True

        ' Every field starts empty, so a field that the XML reader leaves untouched holds an empty
        ' string rather than Nothing.
        XREPAdditonalInfoData.sName = String.Empty
        XREPAdditonalInfoData.sManufacturerNumber = String.Empty
        XREPAdditonalInfoData.sDrawingNumber = String.Empty
        XREPAdditonalInfoData.sSerialNumber = String.Empty
        XREPAdditonalInfoData.sAID = String.Empty
        XREPAdditonalInfoData.sDCCT10Volts = String.Empty
        XREPAdditonalInfoData.sIminPositive = String.Empty
        XREPAdditonalInfoData.sInomPositive = String.Empty
        XREPAdditonalInfoData.sImaxPositive = String.Empty
        XREPAdditonalInfoData.sInomNegative = String.Empty
        XREPAdditonalInfoData.sIminNegative = String.Empty
        XREPAdditonalInfoData.sImaxNegative = String.Empty
        XREPAdditonalInfoData.sAccuracyBase = String.Empty
        XREPAdditonalInfoData.sAccuracyExponent = String.Empty
        XREPAdditonalInfoData.sAccuracyCalculation = String.Empty
        XREPAdditonalInfoData.sMaxRampUp = String.Empty
        XREPAdditonalInfoData.sMaxRampDown = String.Empty
        XREPAdditonalInfoData.sMaxFlattop = String.Empty
        XREPAdditonalInfoData.sMaxRepetitionRate = String.Empty
        XREPAdditonalInfoData.sUd10VValue = String.Empty
        XREPAdditonalInfoData.sUdOpenCircuit = String.Empty
        XREPAdditonalInfoData.sH2OFlow = String.Empty
        XREPAdditonalInfoData.sIp10VValue = String.Empty
        XREPAdditonalInfoData.sTransducerRatio = String.Empty
        XREPAdditonalInfoData.sIPBurden = String.Empty
        XREPAdditonalInfoData.sIEarthBurden = String.Empty
        XREPAdditonalInfoData.sFileDate = String.Empty
        XREPAdditonalInfoData.sFileTime = String.Empty

        'Open XREP file --> name of frm and Power Conv name is necessary
        bOpenXREPFileSuccessfully = mod_XMLHandling_GetAdditonalInfoFromXREPFileForPDFReport(ProjectWideVariables.sXREPFile_PathAndName, _
                                                                                             sXREPFileTypeNameList, _
                                                                                             XREPAdditonalInfoData)

        ' Any exception from here to the last page's footer is shown to the user and turns the
        ' return value to False. The document is closed after the Try either way.
        Try

            ' Create a correct document (A4)
            oDoc = New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, (ciLeftMargin - 35), 10, 10, 10)

            'Create instance of PDF-file
            fsPDFFile = New FileStream(sPDFPathAndFileName, FileMode.Create)
            ' Binds the document to the file stream. FileMode.Create empties an existing file
            ' first, so the second pass replaces the output of the first.
            Writer = PdfWriter.GetInstance(oDoc, fsPDFFile)

            'Permissions: printing, modifying contents, copying, screen readers
            Writer.SetEncryption(PdfWriter.STANDARD_ENCRYPTION_40, "", "", 2588)
            Writer.Open()

            'Document add title
            oDoc.AddTitle(clsAcceptanceTest.sProcedure)

            oDoc.AddSubject("Device Acceptance Test Protocol")
            oDoc.AddCreator("Generated with PowerConfigAdvanced Ver.: 7.9.8" & " / " & "04.09.2026")
            oDoc.AddAuthor("J. Doe, M. Roe / Example Lab")
            oDoc.AddHeader("Expires", "0")

            ' The metadata calls above must come before Open, and all drawing must come after it.
            oDoc.Open() 'Open the Document, writing to it can only be after .OPEN has been called

            ' CB must be fetched after oDoc.Open and from this pass's writer; the helpers then
            ' draw on the page being built.
            CB = Writer.DirectContent
            'iPageCounter is the index of first test page count
            iPageCounter = 1

            'Group of local strings
            Dim X As Integer = 42   'This is the cursor variable
            ' Y is only used for the first rule under the title rows.
            Dim Y As Integer
            ' iBlockCursor is a second top-based cursor for blocks with fixed start rows, while X
            ' follows the header and the test case flow.
            Dim iBlockCursor As Integer = 132

            'Create first page with header data to client + additional info
            mod_PDFGenerator_DrawIXTADORLogo(ciLeftMargin, X, True)

            ' Title rows have bold labels at x 150 and values at x 298. The label call passes
            ' offset 0, so its value shares the row, and the value call then moves 20 points to
            ' the next row, from 62 to 82.
            X = ciYPosFirstTextLine
            mod_PDFGenerator_WriteSingleTextLine("Test Protocol:", 150, X, 0, 14, True, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sProcedure, ciXPosMiddleOfPage, X, 20, 14, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Power converter:", 150, X, 0, 14, True, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sName, ciXPosMiddleOfPage, X, 0, 14, False, False)

            ' Rule at 102, 20 points below the power converter row at 82.
            Y = 102
            mod_PDFGenerator_DrawLine(ciLeftMargin, Y, ciRightMargin, Y)

            ' Two columns both start at row 132: manufacturer names at the left margin and
            ' customer names at mid page. Each name takes 12 points, so a heading and two names
            ' occupy 132, 144 and 156 and leave the cursor at 168.
            iBlockCursor = 132
            mod_PDFGenerator_WriteSingleTextLine("Manufacturer representative/s:", ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            ' Representatives are stored as one string separated by backslashes, and each part
            ' becomes one row.
            bInstrumentsRepresentativeArray = clsAcceptanceTest.sManufacturerRepresentatives.Split("\")

            'Write Manufacturer representatives into PDF-file
            For iIndex = 0 To bInstrumentsRepresentativeArray.Count - 1
                mod_PDFGenerator_WriteSingleTextLine(bInstrumentsRepresentativeArray(iIndex), ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, False, False)
            Next 'iIndex

            ' Reset so that the customer column starts level with the manufacturer column.
            iBlockCursor = 132
            bClientRepresentativeArray = clsAcceptanceTest.sCustomerRepresentatives.Split("\")
            mod_PDFGenerator_WriteSingleTextLine("Customer representative/s:", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            For iIndex = 0 To bClientRepresentativeArray.Count - 1
                mod_PDFGenerator_WriteSingleTextLine(bClientRepresentativeArray(iIndex), ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            Next 'iIndex

            ' At this point iBlockCursor is where the customer column ended, so the height of this
            ' rule follows that column.
            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            ' Draw the lines for additional info
            iBlockCursor += ciCRLFTextSize10

            ' Site and date/time rows come in pairs. The left call passes offset 0, so the right
            ' call writes on the same row and then steps 12.
            mod_PDFGenerator_WriteSingleTextLine("Test site:", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Test date/time:", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            '--
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sLocation, ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sFileDate, ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sStreet, ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sFileTime, ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            ' The last address row steps only 5, placing the rule just under it.
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sZIPCode & " " & clsAcceptanceTest.XTIDFileData.sCity, ciLeftMargin, iBlockCursor, 5, 10, False, False)

            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            'Note: prepare for expansion along PCB
            iBlockCursor = 282

            ' Fixed rows for the instrument table: the title at 282, the column headings at 302,
            ' and the entries from 322.
            mod_PDFGenerator_WriteSingleTextLine("Test instrument/s:", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            iBlockCursor = 302

            mod_PDFGenerator_WriteSingleTextLine("No", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Name:", 100, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("ID:", 200, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Calibrated on:", 300, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Calibrated until:", 400, iBlockCursor, 0, 10, True, False)

            iBlockCursor = 322
            ' Each instrument is one backslash-separated entry, and its first four space-separated
            ' words fill the Name, ID, Calibrated on and Calibrated until columns; an entry of two or
            ' three words leaves the columns it lacks empty.
            bMeasuredValueArray = clsAcceptanceTest.XTIDFileData.sInstruments.Split("\")

            ' Rows are placed at 322 plus 10 per index. An entry of one word prints nothing and
            ' leaves its row empty, and later entries keep their index as their number. For "A B C
            ' D\E F" the rows are 322, numbered 0, and 332, numbered 1, with the second showing
            ' only Name and ID.
            For iIndex = 0 To bMeasuredValueArray.Count - 1
                bInstrumentInfo = bMeasuredValueArray(iIndex).Split(" ")

                If bInstrumentInfo.Count > 1 Then
                    iBlockCursor = 322 + (10 * iIndex)

                    mod_PDFGenerator_WriteSingleTextLine(iIndex.ToString, ciLeftMargin, iBlockCursor, 0, 10, False, False)
                    mod_PDFGenerator_WriteSingleTextLine(bInstrumentInfo(0), 100, iBlockCursor, 0, 10, False, False)
                    mod_PDFGenerator_WriteSingleTextLine(bInstrumentInfo(1), 200, iBlockCursor, 0, 10, False, False)
                    mod_PDFGenerator_WriteSingleTextLine(If(bInstrumentInfo.Count > 2, bInstrumentInfo(2), String.Empty), 300, iBlockCursor, 0, 10, False, False)
                    mod_PDFGenerator_WriteSingleTextLine(If(bInstrumentInfo.Count > 3, bInstrumentInfo(3), String.Empty), 400, iBlockCursor, 0, 10, False, False)

                End If

            Next 'iIndex

            ' Steps past the last instrument row before the closing rule. With no printed entry
            ' the cursor steps from 322 to 334.
            iBlockCursor += ciCRLFTextSize10
            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            ' Ends page 1: the footer with the current number, then the counter step, then
            ' NewPage. Every later page ends in the same order.
            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
            iPageCounter += 1 'add 1 toPage-counter

            ' -- here new or other page
            oDoc.NewPage() 'Create new page in pdf file
            ' Page 2 begins with a rule at the first text row, and its value rows start at 82.
            X = ciYPosFirstTextLine

            mod_PDFGenerator_DrawLine(ciLeftMargin, X, ciRightMargin, X)

            iBlockCursor = 82

            mod_PDFGenerator_WriteSingleTextLine("General information:", ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            mod_PDFGenerator_WriteSingleTextLine("Manufacturer number:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            ' Appending " " turns a Nothing field into a one-space string, so the write does not
            ' throw on Length. The value goes at x 298 beside the label at 60.
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sManufacturerNumber & " ", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Drawing number:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sDrawingNumber & " ", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Serial number:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            ' A 17 point step instead of 12 leaves a gap after a group of values. The serial, PSP,
            ' AID and CID rows each end with such a gap.
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sSerialNumber & " ", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("PSP Code:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sPSPCode & " ", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("AID:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sAID & " ", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("CID:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sCID & " ", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Test load name:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sLoadName & " ", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Test load inductance:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sLoadInductance & " mH", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Test load resistance:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sLoadResistance & " mΩ", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            ' Adds 17 more points before the current values, on top of the 12 that the resistance
            ' row already advanced.
            iBlockCursor += 17
            mod_PDFGenerator_WriteSingleTextLine("DCCT nominal current:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sDCCT10Volts & " A = 10V", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("min. pos. load current (Imin positive):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sIminPositive & " A", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("pos. nominal load current (Inom positive):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sInomPositive & " A", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("max. pos. load current (Imax positive):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sImaxPositive & " A", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("min. neg. load current (Imin negative):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sIminNegative & " A", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("neg. nominal load current (Inom negative):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sInomNegative & " A", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("max. neg. load current (Imax negative):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sImaxNegative & " A", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("max allowed current tolerance band:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            ' The exponent is drawn as a raised index. The base text "N x 10" goes on row R with
            ' offset 0, and the cursor moves up 5 to R-5. The exponent is written at x 325, and
            ' its offset of 5 brings the cursor back to R. The tolerance text at x 338 then shares
            ' row R before stepping 17.
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sAccuracyBase & " x 10", ciXPosMiddleOfPage, iBlockCursor, 0, 10, False, False)
            iBlockCursor -= 5
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sAccuracyExponent & " ", 325, iBlockCursor, 5, 10, False, False)

            ' Tolerance Calculation: 
            Dim dXREPAbsRelCurrentTolerance As Double = 0

            'XREPAbsRelCurrentTolerance is in Ampere and is comparable
            'and not too different from XREPAbsoluteCurrentToleranceRange / 1000
            dXREPAbsRelCurrentTolerance = 1000 * ((CInt(XREPAdditonalInfoData.sAccuracyBase) * (10 ^ CInt(XREPAdditonalInfoData.sAccuracyExponent))))

            ' The factor is 1000 times the base times ten to the exponent, so base 5 and exponent
            ' -5 give 1000 × 5 × 0.00001 = 0.05. A calculation value of 1 selects the relative
            ' form and any other integer the absolute one. CInt and Convert.ToInt32 throw on empty
            ' or non-numeric text, which ends this pass in the Catch.
            If Convert.ToInt32(XREPAdditonalInfoData.sAccuracyCalculation) = 1 Then
                ' The relative form multiplies the factor by Imin and by Imax to give both ends. A
                ' factor of 0.05 with Imin 10 A and Imax 100 A prints "Relativ = 00.5mA - 05.0mA";
                ' the numeric format copies the letters mA literally.
                mod_PDFGenerator_WriteSingleTextLine("Relativ = " & _
                                             (mod_Convert_StringToDouble(XREPAdditonalInfoData.sIminPositive) * dXREPAbsRelCurrentTolerance).ToString("00.0mA") & _
                                             " - " & (mod_Convert_StringToDouble(XREPAdditonalInfoData.sImaxPositive) * dXREPAbsRelCurrentTolerance).ToString("00.0mA"), _
                                             338, iBlockCursor, 17, 10, False, False)
            Else
                ' The absolute form prints one value, the factor times Imax, so 0.05 × 100 prints
                ' "Absolute = 05.000 mA".
                mod_PDFGenerator_WriteSingleTextLine("Absolute = " & _
                                                 (mod_Convert_StringToDouble(XREPAdditonalInfoData.sImaxPositive) * dXREPAbsRelCurrentTolerance).ToString("00.000 mA"), _
                                                 338, iBlockCursor, 17, 10, False, False)
            End If

            mod_PDFGenerator_WriteSingleTextLine("max. ramp up time in the tolerance band:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sMaxRampUp & " ms", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("max. ramp down in the tolerance band:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sMaxRampDown & " ms", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("max. flat top length:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sMaxFlattop & " ms", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("max. repetition rate (reduced current deviation):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sMaxRepetitionRate & " Hz", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("DC link voltage detection (Ud erf.):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sUd10VValue & " V = 10V", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Open circuit DC link voltage (Udi):", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sUdOpenCircuit & " V", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Cooling water flow rate:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sH2OFlow & " l/min", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Nominal transformer primary current:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sIp10VValue & " A", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Transducer ratio:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            ' Dividing the string ratio by 10 converts it to a number by late binding, so "1000"
            ' prints "1000 (respectively 100:0,1)". Text that is not a number throws and ends the
            ' pass.
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sTransducerRatio & " (respectively " & (XREPAdditonalInfoData.sTransducerRatio / 10).ToString & ":0,1)", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Burden of primary current detection:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sIPBurden & " Ω", ciXPosMiddleOfPage, iBlockCursor, 17, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Burden of earth fault detection:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sIEarthBurden & " Ω", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            ' Closing rule under the last value row; page 2 then ends the same way as page 1.
            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            iBlockCursor += ciCRLFTextSize10

            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
            iPageCounter += 1 'add 1 to PageCounter

            'Create next page
            oDoc.NewPage() 'new page in pdf file. "Sowieso"
            X = ciYPosFirstTextLine

            mod_PDFGenerator_DrawLine(ciLeftMargin, X, ciRightMargin, X)

            ' Page 3 starts its software block at 82, just under the rule at 62.
            iBlockCursor = 82 '62

            mod_PDFGenerator_WriteSingleTextLine("Software information:", ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            mod_PDFGenerator_WriteSingleTextLine("PCA Version:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine("7.9.8 / 04.09.2026", ciTabStopSoftwareInformation, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine(".xrep/.xpc7 - configuration file name:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            ' Only the file name is shown, without its folder.
            mod_PDFGenerator_WriteSingleTextLine(Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), ciTabStopSoftwareInformation, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine(".xtst - test cases file name:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sTestCasesFile, ciTabStopSoftwareInformation, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("NiosII SW Version:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(ProjectWideVariables.sNiosII_SW_Version, ciTabStopSoftwareInformation, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            ' A 20 point gap comes before the firmware table, whose columns are at 60, 200, 280,
            ' 340 and 420.
            iBlockCursor += 20

            mod_PDFGenerator_WriteSingleTextLine("Firmware information:", ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            mod_PDFGenerator_WriteSingleTextLine("Module", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Version", 200, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("USI no.", 280, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Module no.", 340, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Serial no. (MDS)", 420, iBlockCursor, 0, 10, True, False)

            ' Each string from the XML reader gives one table row, 20 points below the previous
            ' one. Each cell is cut out by searching for a marker in the string. A missing marker
            ' leaves its cell empty, except in the serial column, which then shows "-". If the
            ' reader left the list Nothing, For Each throws and the pass ends in the Catch.
            For Each sLine As String In sXREPFileTypeNameList

                iBlockCursor += 20
                iDriverIndex = -1
                iFrmIndex = -1

                ' The module column holds the text between ".frm_" and "_TypeN". In
                ' "A.frm_Card_TypeN1", ".frm_" is at 1 and "_TypeN" at 10, so Substring(6, 10 - 5
                ' - 1) yields "Card".
                iFrmIndex = sLine.IndexOf(".frm_")
                iDriverIndex = sLine.IndexOf("_TypeN")

                If iFrmIndex > -1 And iDriverIndex > -1 Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(iFrmIndex + 5, (iDriverIndex - 5 - iFrmIndex)), ciLeftMargin, iBlockCursor, 0, 10, False, False)
                End If

                iDriverIndex = -1
                iFrmIndex = -1

                ' The version column holds everything before "ModuleType", so "2.1ModuleType..."
                ' gives "2.1".
                iDriverIndex = sLine.IndexOf("ModuleType")

                If iDriverIndex > -1 Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(0, iDriverIndex), 200, iBlockCursor, 0, 10, False, False)
                End If

                iDriverIndex = -1
                iFrmIndex = -1

                ' The USI column holds the two characters right after "USINo". If fewer than two
                ' remain, Substring throws and the pass ends.
                iFrmIndex = sLine.IndexOf("USINo")

                If iFrmIndex > -1 Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(iFrmIndex + 5, 2), 280, iBlockCursor, 0, 10, False, False)
                End If

                iDriverIndex = -1
                iFrmIndex = -1

                ' The module number column holds the two characters after "ModuleNo", a marker 8
                ' characters long.
                iFrmIndex = sLine.IndexOf("ModuleNo")

                If iFrmIndex > -1 Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(iFrmIndex + 8, 2), 340, iBlockCursor, 0, 10, False, False)
                End If

                iDriverIndex = -1
                iFrmIndex = -1

                ' The serial column holds the rest of the string after "SerialNo". When the marker
                ' is missing or nothing follows it, "-" is shown.
                iFrmIndex = sLine.IndexOf("SerialNo")

                If iFrmIndex > -1 And sLine.Length > iFrmIndex + "SerialNo".Length Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(iFrmIndex + 8), 420, iBlockCursor, 0, 10, False, False)
                Else
                    mod_PDFGenerator_WriteSingleTextLine("-", 420, iBlockCursor, 0, 10, False, False)
                End If 'If iFrmIndex > -1 And sLine.Length > iFrmIndex + "SerialNo".Length Then

            Next 'sLine

            ' Rule 20 points below the last firmware row; page 3 then ends.
            iBlockCursor += 20
            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
            iPageCounter += 1

            'End of Page
            oDoc.NewPage()
            ' Group names that have already been headed. A group's heading is printed only the
            ' first time one of its test cases comes up, so test cases of a group that reappear
            ' after another group get no new heading.
            PowerConverterTestCasesGroupsList.Clear()
            X = ciYPosFirstTextLine

            'Number of testcases in the list
            For ilstTestCasesCount = 0 To (clsAcceptanceTest.lstTestCases.Count - 1)

                'new page creation when current page is full
                If X >= ciYPosCreateNextPage Then

                    ' Checked once per test case, before it is written: a cursor at or past 640
                    ' ends the page first. Rows of long descriptions are checked again against 800
                    ' inside mod_PDFGenerator_WriteMultiTextLines.
                    mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                    iPageCounter += 1
                    oDoc.NewPage()
                    X = ciYPosFirstTextLine
                End If

                If PowerConverterTestCasesGroupsList.Contains(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sGroup) = False Then
                    PowerConverterTestCasesGroupsList.Add(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sGroup)

                    ' The group heading is 14 point bold. Its offset of 5 puts the rule 5 points
                    ' under it, and the step of 10 below leaves the gap to the test case title:
                    ' heading at 62, rule at 67, title at 77.
                    mod_PDFGenerator_WriteSingleTextLine("Test group: " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sGroup, ciLeftMargin, X, 5, 14, True, False)
                    mod_PDFGenerator_DrawLine(ciLeftMargin, X, ciRightMargin, X)

                    ' Test case numbers come from the zero-based list index, so the first one is
                    ' printed as "Test case 0".
                    X += 10
                End If 'New group

                'write test case
                mod_PDFGenerator_WriteSingleTextLine("Test case " & ilstTestCasesCount.ToString & ": " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sTitle, ciLeftMargin, X, ciCRLFTextSize10, 10, True, False)

                'Mode
                mod_PDFGenerator_WriteSingleTextLine("Mode:", ciYPosTestCasesHeadLines, X, 10, 10, True, False)

                ' The Mode heading steps only 10, so the mode text sits on the next row at x 70.
                ' An unknown mode prints an error text instead of failing.
                Select Case clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sMode

                    Case "Manual"
                        mod_PDFGenerator_WriteSingleTextLine("Manually executed by the tester/s", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                    Case "Interlock"
                        mod_PDFGenerator_WriteSingleTextLine("The interlock bit is automatically detected by the SW and manually triggered/released by the tester/s", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                    Case "Measure"
                        mod_PDFGenerator_WriteSingleTextLine("A measured value has to be fetched by the tester/s", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                    Case "LoadPicture"
                        mod_PDFGenerator_WriteSingleTextLine("A picture from the scope has to be fetched by the tester/s", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                    Case Else
                        mod_PDFGenerator_WriteSingleTextLine("ERROR! Test case mode not supported", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                End Select

                ' The Description and Comments headings step 10, and their text follows at x 70,
                ' wrapped at 110 characters and free to start new pages.
                mod_PDFGenerator_WriteSingleTextLine("Description:", ciYPosTestCasesHeadLines, X, 10, 10, True, False)

                ' Nothing and an empty text both print "-", so a line always appears under the
                ' heading.
                If clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sDescription IsNot Nothing Then

                    If clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sDescription <> String.Empty Then
                        mod_PDFGenerator_WriteMultiTextLines(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sDescription, ciMaxCharPerLine, X, sPDFPathAndFileName)
                    Else
                        mod_PDFGenerator_WriteMultiTextLines("-", ciMaxCharPerLine, X, sPDFPathAndFileName)
                    End If
                Else
                    mod_PDFGenerator_WriteMultiTextLines("-", ciMaxCharPerLine, X, sPDFPathAndFileName)
                End If

                mod_PDFGenerator_WriteSingleTextLine("Comments:", ciYPosTestCasesHeadLines, X, 10, 10, True, False)
                If clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sComments IsNot Nothing Then

                    If clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sComments <> String.Empty Then
                        mod_PDFGenerator_WriteMultiTextLines(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sComments, ciMaxCharPerLine, X, sPDFPathAndFileName)
                    Else
                        mod_PDFGenerator_WriteMultiTextLines("-", ciMaxCharPerLine, X, sPDFPathAndFileName)
                    End If
                Else
                    mod_PDFGenerator_WriteMultiTextLines("-", ciMaxCharPerLine, X, sPDFPathAndFileName)
                End If

                ' The Status heading takes its own row. The date and time follow with offset 0, so
                ' the right-aligned status text shares their row before stepping 12.
                mod_PDFGenerator_WriteSingleTextLine("Status:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)
                mod_PDFGenerator_WriteSingleTextLine("Date:" & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).sExecutionDate & _
                                                     " Time:" & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).sExecutionTime, _
                                                     ciYPosTestCasesContent, X, 0, 10, False, False)


                ' The status comes from bit flags checked in order. 0 means not tested, bit 4
                ' outranks the others, and without bit 1 any value is "FAILED!". With bit 1 set,
                ' bits 2, 16 and 8 each replace the text, so the last one set wins, and bit 32
                ' appends a picture note that depends on bit 64. So 1 + 16 + 32 = 49 gives "
                ' Failed, picture required, NO picture selected", and 1 + 2 + 8 = 11 gives "
                ' Skipped".
                Dim sTestCaseStatus As String = String.Empty

                'Get Satus of testscase
                If clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus = 0 Then 'not tested
                    sTestCaseStatus = "Not tested"
                ElseIf (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 4) <> 0 Then 'postponed
                    sTestCaseStatus = "Postponed"
                ElseIf (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 1) <> 0 Then 'valid
                    ' Valid testresult, but can have different states

                    If (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 2) <> 0 Then 'passed
                        sTestCaseStatus = "Passed sucessfully"
                    End If
                    If (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 16) <> 0 Then 'failed
                        sTestCaseStatus = " Failed"
                    End If
                    If (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 8) <> 0 Then 'skipped
                        sTestCaseStatus = " Skipped"
                    End If
                    If (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 32) <> 0 Then 'picture required
                        sTestCaseStatus += ", picture required"

                        If (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 64) <> 0 Then 'picture file selected
                            sTestCaseStatus += ", picture selected"

                        Else
                            sTestCaseStatus += ", NO picture selected"
                        End If 'Check if picture file selected
                    End If 'Check if picture required
                Else

                    'Status not empty and not postposted but has error
                    sTestCaseStatus = "FAILED!"

                End If 'Check status of test case

                ' With bRightAligned set, the x argument is ignored and the text ends at 550. An
                ' empty status text draws nothing but still advances the row.
                mod_PDFGenerator_WriteSingleTextLine(sTestCaseStatus, ciXPosMax, X, ciCRLFTextSize10, 10, True, True)

                ' The second mode switch adds the result block. Manual has none and only adds a
                ' blank row, and an unknown mode adds nothing.
                Select Case clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sMode

                    Case "Manual"
                        'Manual test does not have a "Write Line", but need to have a line spacing
                        X += ciCRLFTextSize10

                    Case "Measure" 'Test Case type ---------------------------------------------------------------------------------------------------------
                        ' The result line steps 24 points, leaving a blank gap before the next
                        ' test case.
                        mod_PDFGenerator_WriteSingleTextLine("Result:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)

                        mod_PDFGenerator_WriteSingleTextLine("Expected value: " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sExpectedValue & _
                                                             clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sMeasuredValueUnit & _
                                                             " Measured value: " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sMeasuredValue & _
                                                             clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sMeasuredValueUnit & _
                                                             " Tolerance: " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sTolerance, _
                                                             ciYPosTestCasesContent, X, 24, 10, False, False)
                    Case "Interlock"
                        mod_PDFGenerator_WriteSingleTextLine("Result:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)
                        mod_PDFGenerator_WriteSingleTextLine(
                            "Interlock sink point USI no: " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sUSINr &
                            " Module no: " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sModuleNr &
                            " Interlockbit: " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sInterlockbit, ciYPosTestCasesContent, X, 24, 10, False, False)

                    Case "LoadPicture" 'Test Case type ---------------------------------------------------------------------------------------------------------
                        '-----------------------------------------------------------------------
                        'Writing Picture file to pdf if available
                        '-----------------------------------------------------------------------

                        mod_PDFGenerator_WriteSingleTextLine("Result:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)
                        ' Points to the page after the current one. The total is iTotalNrPages,
                        ' which holds the counted value during the second pass.
                        mod_PDFGenerator_WriteSingleTextLine("A picture had to be created by the user. You can find this (if available) on the next page (" & _
                                                             (iPageCounter + 1).ToString & "/" & iTotalNrPages & ").", _
                                                             ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                        ' Written with offset 0. The not-found branch then steps 12 itself, while
                        ' the found branch starts a fresh page.
                        mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath, _
                                                             ciYPosTestCasesContent, X, 0, 10, False, False)

                        'Check if image file exists
                        If File.Exists(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath) Then

                            'File exists

                            Try

                                ' The image is turned by 90 degrees. An exception while loading or
                                ' scaling it goes to the Catch below, which retries with a bitmap
                                ' copy.
                                Dim imgTestCasePicture As Image = Image.GetInstance(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath)
                                imgTestCasePicture.RotationDegrees = 90 'rotate 90 degrees

                                ' Each side is capped on its own, because ScaleAbsoluteHeight and
                                ' ScaleAbsoluteWidth each set one dimension. A picture 600 high
                                ' and 500 wide becomes 490 by 500, and one 400 by 300 keeps its
                                ' size.
                                sglPicHeight = imgTestCasePicture.Height
                                sglPicWidth = imgTestCasePicture.Width

                                'proportional resize is done by itextsharp, we need to resize only if the pic is too big
                                If sglPicHeight > 490 Then
                                    imgTestCasePicture.ScaleAbsoluteHeight(490) '420
                                Else
                                    imgTestCasePicture.ScaleAbsoluteHeight(sglPicHeight)
                                End If

                                If sglPicWidth > 714 Then
                                    imgTestCasePicture.ScaleAbsoluteWidth(714) '420
                                Else
                                    imgTestCasePicture.ScaleAbsoluteWidth(sglPicWidth)
                                End If

                                ' The page with the test case text gets its footer before the
                                ' picture gets a page of its own.
                                mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                                iPageCounter += 1

                                'Write Image to PDF file
                                oDoc.NewPage()
                                X = ciYPosFirstTextLine
                                ' SetAbsolutePosition takes bottom-based coordinates, so the 62
                                ' here means 62 points above the bottom edge, not the first text
                                ' row. The picture's lower left corner goes to x 60.
                                imgTestCasePicture.SetAbsolutePosition(60, X)
                                oDoc.Add(imgTestCasePicture)

                                ' For every test case but the last, the picture page is closed at
                                ' once and the next test case starts on a fresh page. After the
                                ' last one, the footer written after the loop closes the picture
                                ' page.
                                If ilstTestCasesCount < (clsAcceptanceTest.lstTestCases.Count - 1) Then

                                    mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                                    iPageCounter += 1
                                    oDoc.NewPage()
                                    X = ciYPosFirstTextLine

                                End If 'If ilstTestCasesCount < (clsAcceptanceTest.lstTestCases.Count - 1) Then

                            Catch

                                'Try to create *.BMP format picture file form existing *.jpg file
                                If mod_PDFGenerator_ConvertBMP(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath, Imaging.ImageFormat.Bmp) = True Then
                                    ' This branch runs on each pass that fails to load the
                                    ' picture, so the message can appear once per pass.
                                    ShowMsg("The picture file " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath & " will be converted into a *.BMP picture.", ShowMsgImage.iInfo)

                                    ' Path of the copy made by ConvertBMP: same folder and base
                                    ' name with ".BMP", so "C:\P\scope.jpg" leads to
                                    ' "C:\P\scope.BMP".
                                    Dim sNewFilePath As String = Path.GetDirectoryName(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath)

                                    sNewFilePath &= "\" & Path.GetFileNameWithoutExtension(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath)
                                    sNewFilePath &= ".BMP"

                                    Dim imgTestCasePicture As Image = Image.GetInstance(sNewFilePath)
                                    imgTestCasePicture.RotationDegrees = 90 'rotate 90 degrees

                                    sglPicHeight = imgTestCasePicture.Height
                                    sglPicWidth = imgTestCasePicture.Width

                                    'proportional resize is done by itextsharp, we need to resize only if the pic is too big
                                    If sglPicHeight > 490 Then
                                        imgTestCasePicture.ScaleAbsoluteHeight(490) '420
                                    Else
                                        imgTestCasePicture.ScaleAbsoluteHeight(sglPicHeight)
                                    End If

                                    ' The bitmap copy is capped at 738 points wide rather than
                                    ' 714; the height cap stays 490.
                                    If sglPicWidth > 738 Then
                                        imgTestCasePicture.ScaleAbsoluteWidth(738) '420
                                    Else
                                        imgTestCasePicture.ScaleAbsoluteWidth(sglPicWidth)
                                    End If

                                    mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                                    iPageCounter += 1

                                    'Write Image to PDF file
                                    oDoc.NewPage()
                                    X = ciYPosFirstTextLine
                                    imgTestCasePicture.SetAbsolutePosition(60, X)
                                    oDoc.Add(imgTestCasePicture)

                                    If ilstTestCasesCount < (clsAcceptanceTest.lstTestCases.Count - 1) Then

                                        mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                                        iPageCounter += 1
                                        oDoc.NewPage()
                                        X = ciYPosFirstTextLine

                                    End If 'If ilstTestCasesCount < (clsAcceptanceTest.lstTestCases.Count - 1) Then
                                Else
                                    ' When no copy could be made, the picture is left out and the
                                    ' cursor stays on the test case's page.
                                    ShowMsg("ERROR!: " & clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath & " Not converted in *.BMP format", ShowMsgImage.iError)
                                End If 'If mod_PDFGenerator_ConvertBMP(...) = True Then

                            End Try

                            ' The picture path follows in bold, 5 points below X. X is at the top
                            ' of a fresh page, or of the picture page after the last test case, or
                            ' still on the test case page when no picture was added.
                            X += 5

                            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.lstTestCases(ilstTestCasesCount).TestCaseDetails.sPictureFileNameAndPath, ciLeftMargin, X, ciCRLFTextSize10, 10, True, False)

                        Else

                            'Picture file Not Found

                            X += ciCRLFTextSize10


                            ' Without a file, a skipped test case says so at the left margin and a
                            ' failed one at x 70. Any other status reports the missing file. Each
                            ' of these steps 24.
                            If (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 8) <> 0 Then 'skipped

                                mod_PDFGenerator_WriteSingleTextLine("SKIPPED! No picture file selected.", ciLeftMargin, X, 24, 10, True, False)

                            ElseIf (clsAcceptanceTest.lstTestCases(ilstTestCasesCount).iStatus And 16) <> 0 Then 'failed

                                mod_PDFGenerator_WriteSingleTextLine("FAILED! No picture file selected.", ciYPosTestCasesContent, X, 24, 10, True, False)

                            Else

                                mod_PDFGenerator_WriteSingleTextLine("ERROR! Picture file not found.", ciYPosTestCasesContent, X, 24, 10, True, False)

                            End If

                        End If

                End Select

            Next

            'FOOTER ON LAST PAGE
            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
            ' The results page follows the last test case page, and the counter stepped here is
            ' its number.
            iPageCounter += 1 'add 1 to PageCounter

            ' -- here new or other page
            oDoc.NewPage() 'Create new page in pdf file.
            X = ciYPosFirstTextLine

            mod_PDFGenerator_WriteSingleTextLine("Overall results:", ciLeftMargin, X, 5, 14, True, False)
            mod_PDFGenerator_DrawLine(ciLeftMargin, X, ciRightMargin, X)

            ' The count rows start at 92 and are 12 apart.
            iBlockCursor = 92

            mod_PDFGenerator_WriteSingleTextLine("Sum of TestCase(s): " & clsAcceptanceTest.lstTestCases.Count.ToString, ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Successfully tested TestCase(s): " & clsAcceptanceTest.iNumberOfSuccessfulTestCases.ToString, ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Skipped TestCase(s): " & clsAcceptanceTest.iNumberOfSkippedTestCases.ToString, ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Failed TestCase(s): " & clsAcceptanceTest.iNumberOfFailedTestCases.ToString, ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            'Accepted circle
            iBlockCursor = 232
            ' Each circle has radius 5 at x 63, with its centre 3 points above the row's baseline,
            ' so it sits level with its label at x 80. The rows are 232, 252 and 272.
            mod_PDFGenerator_DrawCircle(63, iBlockCursor - 3, 5)
            mod_PDFGenerator_WriteSingleTextLine("Accepted", 80, iBlockCursor, 0, 10, True, False)

            'Accepted with conditions circle
            iBlockCursor = 252
            mod_PDFGenerator_DrawCircle(63, iBlockCursor - 3, 5)
            mod_PDFGenerator_WriteSingleTextLine("Conditionally accepted", 80, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            'Not Accepted Circle
            iBlockCursor = 272 '292 '312 ' 332 '340
            mod_PDFGenerator_DrawCircle(63, iBlockCursor - 3, 5)
            mod_PDFGenerator_WriteSingleTextLine("Rejected", 80, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            'Signatures
            iBlockCursor = 362

            ' Two signature columns, at 100 and 300. The heading row steps 40, leaving room above
            ' the underscore line.
            mod_PDFGenerator_WriteSingleTextLine("Manufacturer responsible:", 100, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Customer responsible:", 300, iBlockCursor, 40, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("__________________________________", 100, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine("__________________________________", 300, iBlockCursor, ciCRLFTextSize10, 10, False, False)
            '--
            mod_PDFGenerator_WriteSingleTextLine(bInstrumentsRepresentativeArray(0), 100, iBlockCursor, 0, 10, False, False)
            ' Split always returns at least one element, so element 0 exists even for an empty
            ' list, and it holds the first name of each list. The names print 12 points under the
            ' underscores.
            mod_PDFGenerator_WriteSingleTextLine(bClientRepresentativeArray(0), 300, iBlockCursor, 20, 10, False, False)

            ' The place and timestamp of this pass go 20 points below the names.
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sZIPCode & " " & clsAcceptanceTest.XTIDFileData.sCity & " the " & DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss"), _
                                                 100, iBlockCursor, 0, 10, False, False)

            ' The last footer is not followed by a counter step, so iPageCounter now equals the
            ' number of pages, 7 for a seven-page report.
            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)

            oDoc.Add(Chunk.NEWLINE)

        Catch exc As Exception

            ' ShowMsg reports the exception. The rest of the report is not written, but the
            ' document is still closed after the Try.
            ShowMsg(exc)
            bAllTestCasesPassed = False

        End Try 'oDoc

        'The total number of pages is only stored if the report was generated without error
        If bCalculateTotalNumberOfPages = True And bAllTestCasesPassed = True Then

            'Now all pages are done, are calculated and the Maximum total number of text page group is stored, here
            iTotalNrPages = iPageCounter

        End If 'If bCalculateTotalNumberOfPages = True Then

        'Close the used iText object (writer and file are Nothing when the file could not be created on a first run)
        oDoc.Close()
        If Writer IsNot Nothing Then Writer.Close()
        If fsPDFFile IsNot Nothing Then fsPDFFile.Close()

        ' True means the whole report reached its last footer without an exception that reached
        ' the outer Catch; cmdCreatePDF runs the second pass only then.
        Return bAllTestCasesPassed

    End Function 'mod_PDFGenerator_Generate_PowerConverterTestPDFReport

#End Region 'Power Converter Test Report

#Region " Module Test Report "

    ''' <summary>
    ''' Builds the module report with the same page flow as the power converter report, but without
    ''' the general information page and without the result circles and signatures. Its title rows
    ''' show the module name, FG number and module serial number. The test case loop breaks pages at
    ''' 800 instead of 640.
    ''' </summary>
    Friend Function mod_PDFGenerator_Generate_ModuleTestPDFReport(ByVal sPDFPathAndFileName As String, ByVal bCalculateTotalNumberOfPages As Boolean) As Boolean

        Dim bAllTestCasesPassed As Boolean = True

        Dim sXREPFileTypeNameList As List(Of String) = Nothing
        Dim XREPAdditonalInfoData As strct_AdditonalFromXREPFileAboutThePSU = Nothing
        Dim bOpenXREPFileSuccessfully As Boolean = False

        Dim iFrmIndex As Integer = -1
        Dim iDriverIndex As Integer = -1
        Dim XTSTTestCasesGroupsList As New List(Of String)

        'Single Module TestString(s) for additional Info
        XREPAdditonalInfoData.sName = String.Empty
        ' Fields start empty, as in the power converter builder. Of them, only the test date and
        ' time are printed below, along with the firmware list.
        XREPAdditonalInfoData.sManufacturerNumber = String.Empty
        XREPAdditonalInfoData.sDrawingNumber = String.Empty
        XREPAdditonalInfoData.sSerialNumber = String.Empty
        XREPAdditonalInfoData.sAID = String.Empty
        XREPAdditonalInfoData.sDCCT10Volts = String.Empty
        XREPAdditonalInfoData.sIminPositive = String.Empty
        XREPAdditonalInfoData.sInomPositive = String.Empty
        XREPAdditonalInfoData.sImaxPositive = String.Empty
        XREPAdditonalInfoData.sInomNegative = String.Empty
        XREPAdditonalInfoData.sIminNegative = String.Empty
        XREPAdditonalInfoData.sImaxNegative = String.Empty
        XREPAdditonalInfoData.sAccuracyBase = String.Empty
        XREPAdditonalInfoData.sAccuracyExponent = String.Empty
        XREPAdditonalInfoData.sAccuracyCalculation = String.Empty
        XREPAdditonalInfoData.sMaxRampUp = String.Empty
        XREPAdditonalInfoData.sMaxRampDown = String.Empty
        XREPAdditonalInfoData.sMaxFlattop = String.Empty
        XREPAdditonalInfoData.sMaxRepetitionRate = String.Empty
        XREPAdditonalInfoData.sUd10VValue = String.Empty
        XREPAdditonalInfoData.sUdOpenCircuit = String.Empty
        XREPAdditonalInfoData.sH2OFlow = String.Empty
        XREPAdditonalInfoData.sIp10VValue = String.Empty
        XREPAdditonalInfoData.sTransducerRatio = String.Empty
        XREPAdditonalInfoData.sIPBurden = String.Empty
        XREPAdditonalInfoData.sIEarthBurden = String.Empty
        XREPAdditonalInfoData.sFileDate = String.Empty
        XREPAdditonalInfoData.sFileTime = String.Empty

        'Open XREP file --> name of frm and Power Conv name is necessary
        bOpenXREPFileSuccessfully = mod_XMLHandling_GetAdditonalInfoFromXREPFileForPDFReport(ProjectWideVariables.sXREPFile_PathAndName, _
                                                                                             sXREPFileTypeNameList, _
                                                                                             XREPAdditonalInfoData)

        ' Exceptions up to the results page's footer are shown and make the pass return False.
        Try

            ' Create a correct document (A4)
            oDoc = New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, (ciLeftMargin - 35), 10, 10, 10)

            'Create instance of PDF-file
            fsPDFFile = New FileStream(sPDFPathAndFileName, FileMode.Create)
            Writer = PdfWriter.GetInstance(oDoc, fsPDFFile)

            'Permissions: printing, modifying contents, copying, screen readers
            Writer.SetEncryption(PdfWriter.STANDARD_ENCRYPTION_40, "", "", 2588)
            Writer.Open()

            'Document add title
            'Get board/module name
            oDoc.AddTitle(clsAcceptanceTest.sModuleUnderTest)

            oDoc.AddSubject("Module Test Protocol")
            oDoc.AddCreator("Generated with PowerConfigAdvanced Ver.: 7.9.8" & " / " & "04.09.2026")
            oDoc.AddAuthor("J. Doe, M. Roe / Example Lab")
            oDoc.AddHeader("Expires", "0")

            oDoc.Open() 'Open the Document, writing to it can only be after .OPEN has been called

            CB = Writer.DirectContent
            'iPageCounter is the index of first test page count
            iPageCounter = 1

            'Group of local strings
            Dim X As Integer = 42 'This is the cursor variable
            ' The block cursor carries the fixed-row blocks, while X follows the title rows and
            ' the test case flow.
            Dim iBlockCursor As Integer = 132

            'Create first page with header data to client + additional info
            mod_PDFGenerator_DrawIXTADORLogo(ciLeftMargin, X, True)

            X = ciYPosFirstTextLine '62

            ' Three title rows, 15 points apart at 62, 77 and 92, with the rule drawn at 107 right
            ' under them.
            mod_PDFGenerator_WriteSingleTextLine("ACU module test:", 150, X, 0, 14, True, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sModuleUnderTest & " ", ciXPosMiddleOfPage, X, 15, 14, False, False)

            mod_PDFGenerator_WriteSingleTextLine("FG Number:", 150, X, 0, 14, True, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sFGNumber & " ", ciXPosMiddleOfPage, X, 15, 14, False, False)

            mod_PDFGenerator_WriteSingleTextLine("Module Serial Number:", 150, X, 0, 14, True, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sModuleSerialNumber & " ", ciXPosMiddleOfPage, X, 15, 14, False, False)

            mod_PDFGenerator_DrawLine(ciLeftMargin, X, ciRightMargin, X)

            ' Tester and company form label and value rows at 132 and 144, followed by the rule at
            ' 156.
            iBlockCursor = 132
            mod_PDFGenerator_WriteSingleTextLine("Tester name:", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Company name:", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            ' " " turns a Nothing name into a space, so the write does not throw.
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sResponsiblePerson & " ", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sCompany, ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            ' Draw the lines for additional info
            iBlockCursor += ciCRLFTextSize10

            mod_PDFGenerator_WriteSingleTextLine("Test site:", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Test date/time:", ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            '--
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sLocation, ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sFileDate, ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sStreet, ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(XREPAdditonalInfoData.sFileTime, ciXPosMiddleOfPage, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.XTIDFileData.sZIPCode & " " & clsAcceptanceTest.XTIDFileData.sCity, ciLeftMargin, iBlockCursor, 5, 10, False, False)

            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            'Note: prepare for expansion along PCB
            iBlockCursor = 282

            mod_PDFGenerator_WriteSingleTextLine("Test Instrument/s:", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            iBlockCursor = 302
            mod_PDFGenerator_WriteSingleTextLine("No", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Name:", 100, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("ID:", 200, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Calibrated on:", 300, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Calibrated until:", 400, iBlockCursor, 0, 10, True, False)

            Dim iIndex As Integer
            Dim bInstrumentInfo As String()
            Dim bMeasuredValueArray As String()

            'Write Instruments
            bMeasuredValueArray = clsAcceptanceTest.XTIDFileData.sInstruments.Split("\")

            ' Rows sit at 322 plus 10 per index, numbered by that index.
            For iIndex = 0 To bMeasuredValueArray.Count - 1

                'bMeasuredValueArray(n) sample string = FLUKE 77 160909030 JUN 2009 JUN 2011
                bInstrumentInfo = bMeasuredValueArray(iIndex).Split(" ")

                ' As in the power converter report, an entry with fewer than two words prints
                ' nothing and leaves its row empty.
                If bInstrumentInfo.Count > 1 Then

                    iBlockCursor = 322 + (10 * iIndex)

                    mod_PDFGenerator_WriteSingleTextLine(iIndex.ToString, ciLeftMargin, iBlockCursor, 0, 10, False, False)
                    mod_PDFGenerator_WriteSingleTextLine(bInstrumentInfo(0), 100, iBlockCursor, 0, 10, False, False)
                    mod_PDFGenerator_WriteSingleTextLine(bInstrumentInfo(1), 200, iBlockCursor, 0, 10, False, False)
                    mod_PDFGenerator_WriteSingleTextLine(If(bInstrumentInfo.Count > 2, bInstrumentInfo(2), String.Empty), 300, iBlockCursor, 0, 10, False, False)
                    mod_PDFGenerator_WriteSingleTextLine(If(bInstrumentInfo.Count > 3, bInstrumentInfo(3), String.Empty), 400, iBlockCursor, 0, 10, False, False)

                End If 'If bInstrumentInfo.Count > 1 Then

            Next 'iIndex

            iBlockCursor += ciCRLFTextSize10
            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            ' Page 1 ends here, and the module report goes straight on to the software page.
            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
            iPageCounter += 1

            'Create next page
            oDoc.NewPage()

            ' The software page has a rule at 62 and its block from 82.
            X = ciYPosFirstTextLine '62

            mod_PDFGenerator_DrawLine(ciLeftMargin, X, ciRightMargin, X)

            iBlockCursor = 82 '62

            mod_PDFGenerator_WriteSingleTextLine("Software information:", ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            mod_PDFGenerator_WriteSingleTextLine("PCA Version:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine("7.9.8 / 04.09.2026", ciTabStopSoftwareInformation, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine(".xrep/.xpc7 - configuration file name:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(Path.GetFileName(ProjectWideVariables.sXPC7File_PathAndName), ciTabStopSoftwareInformation, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine(".xtst - test cases file name:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.sTestCasesFile, ciTabStopSoftwareInformation, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            mod_PDFGenerator_WriteSingleTextLine("NiosII SW Version:", ciLeftMargin, iBlockCursor, 0, 10, False, False)
            mod_PDFGenerator_WriteSingleTextLine(ProjectWideVariables.sNiosII_SW_Version, ciTabStopSoftwareInformation, iBlockCursor, ciCRLFTextSize10, 10, False, False)

            iBlockCursor += 20

            mod_PDFGenerator_WriteSingleTextLine("Firmware information:", ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)

            mod_PDFGenerator_WriteSingleTextLine("Module", ciLeftMargin, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Version", 200, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("USI no.", 280, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Module no.", 340, iBlockCursor, 0, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Serial no. (MDS)", 420, iBlockCursor, 0, 10, True, False)

            ' Firmware rows are parsed as in the power converter report, by searching each string
            ' of the list for markers.
            For Each sLine As String In sXREPFileTypeNameList

                iBlockCursor += 20
                iDriverIndex = -1
                iFrmIndex = -1

                iFrmIndex = sLine.IndexOf(".frm_")
                iDriverIndex = sLine.IndexOf("_TypeN")

                If iFrmIndex > -1 And iDriverIndex > -1 Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(iFrmIndex + 5, (iDriverIndex - 5 - iFrmIndex)), ciLeftMargin, iBlockCursor, 0, 10, False, False)
                End If

                iDriverIndex = -1
                iFrmIndex = -1

                iDriverIndex = sLine.IndexOf("ModuleType")

                If iDriverIndex > -1 Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(0, iDriverIndex), 200, iBlockCursor, 0, 10, False, False)
                End If

                iDriverIndex = -1
                iFrmIndex = -1

                iFrmIndex = sLine.IndexOf("USINo")

                If iFrmIndex > -1 Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(iFrmIndex + 5, 2), 280, iBlockCursor, 0, 10, False, False)
                End If

                iDriverIndex = -1
                iFrmIndex = -1

                iFrmIndex = sLine.IndexOf("ModuleNo")

                If iFrmIndex > -1 Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(iFrmIndex + 8, 2), 340, iBlockCursor, 0, 10, False, False)
                End If

                iDriverIndex = -1
                iFrmIndex = -1

                iFrmIndex = sLine.IndexOf("SerialNo")

                If iFrmIndex > -1 And sLine.Length > iFrmIndex + "SerialNo".Length Then
                    mod_PDFGenerator_WriteSingleTextLine(sLine.Substring(iFrmIndex + 8), 420, iBlockCursor, 0, 10, False, False)
                Else
                    mod_PDFGenerator_WriteSingleTextLine("-", 420, iBlockCursor, 0, 10, False, False)
                End If 'If iFrmIndex > -1 And sLine.Length > iFrmIndex + "SerialNo".Length Then

            Next 'sLine

            iBlockCursor += 20
            mod_PDFGenerator_DrawLine(ciLeftMargin, iBlockCursor, ciRightMargin, iBlockCursor)

            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
            iPageCounter += 1

            'End of Page
            oDoc.NewPage()
            ' Groups seen so far, so each group heading is printed only once.
            XTSTTestCasesGroupsList.Clear()
            X = ciYPosFirstTextLine '62

            'Number of testcases in the list
            For iIndex = 0 To (clsAcceptanceTest.lstTestCases.Count - 1)

                'new page creation when current page is full
                If (X < ciYPosLastTextLine) = False Then
                    ' Here a page break comes only once the cursor has reached 800, the last text
                    ' row, rather than 640. The whole test case block is then written from the
                    ' cursor, with only wrapped text breaking pages again.
                    mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                    iPageCounter += 1
                    oDoc.NewPage()
                    X = ciYPosFirstTextLine
                End If 'If (X < ciYPosLastTextLine) = False Then

                If XTSTTestCasesGroupsList.Contains(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sGroup) = False Then
                    XTSTTestCasesGroupsList.Add(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sGroup)

                    mod_PDFGenerator_WriteSingleTextLine("Test group: " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sGroup, ciLeftMargin, X, 5, 14, True, False)
                    mod_PDFGenerator_DrawLine(ciLeftMargin, X, ciRightMargin, X)
                    X += 10
                End If 'New group

                'write test case
                mod_PDFGenerator_WriteSingleTextLine("Test case " & iIndex.ToString & ": " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sTitle, ciLeftMargin, X, ciCRLFTextSize10, 10, True, False)

                'Mode
                mod_PDFGenerator_WriteSingleTextLine("Mode:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)

                Select Case clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sMode

                    Case "Manual"
                        mod_PDFGenerator_WriteSingleTextLine("Manually executed by the tester/s", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                    Case "Interlock"
                        mod_PDFGenerator_WriteSingleTextLine("The interlock bit is automatically detected by the SW and manually triggered/released by the tester/s", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                    Case "Measure"
                        mod_PDFGenerator_WriteSingleTextLine("A measured value has to be fetched by the tester/s", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                    Case "LoadPicture"
                        mod_PDFGenerator_WriteSingleTextLine("A picture has to be fetched by the tester/s", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                    Case Else
                        mod_PDFGenerator_WriteSingleTextLine("ERROR! Test case mode not supported", ciYPosTestCasesContent, X, ciCRLFTextSize10, 10, False, False)

                End Select

                ' In this report the Mode, Description and Comments headings each step 12 points
                ' rather than 10.
                mod_PDFGenerator_WriteSingleTextLine("Description:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)
                ' A missing or empty description prints "-", as in the power converter report.
                mod_PDFGenerator_WriteMultiTextLines(If(String.IsNullOrEmpty(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sDescription), "-", clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sDescription), ciMaxCharPerLine, X, sPDFPathAndFileName)
                mod_PDFGenerator_WriteSingleTextLine("Comments:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)

                ' In Visual Basic, Nothing compares equal to "", so a missing comment and an empty
                ' one both print nothing under the heading, and the cursor does not move.
                If clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sComments <> "" Then
                    mod_PDFGenerator_WriteMultiTextLines(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sComments, ciMaxCharPerLine, X, sPDFPathAndFileName)
                End If

                mod_PDFGenerator_WriteSingleTextLine("Status:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)
                mod_PDFGenerator_WriteSingleTextLine("Date:" & clsAcceptanceTest.lstTestCases(iIndex).sExecutionDate & _
                                                     " Time:" & clsAcceptanceTest.lstTestCases(iIndex).sExecutionTime, _
                                                     ciYPosTestCasesContent, X, 0, 10, False, False)

                Dim sTestCaseStatus As String = String.Empty

                'Get Satus of testscase
                If clsAcceptanceTest.lstTestCases(iIndex).iStatus = 0 Then 'not tested
                    sTestCaseStatus = "Not tested"
                ElseIf (clsAcceptanceTest.lstTestCases(iIndex).iStatus And 4) <> 0 Then 'postponed
                    sTestCaseStatus = "Postponed"
                ElseIf (clsAcceptanceTest.lstTestCases(iIndex).iStatus And 1) <> 0 Then 'valid
                    'Valid testresult, but can have different states

                    If (clsAcceptanceTest.lstTestCases(iIndex).iStatus And 2) <> 0 Then 'passed
                        sTestCaseStatus = "Passed sucessfully"
                    End If
                    If (clsAcceptanceTest.lstTestCases(iIndex).iStatus And 16) <> 0 Then 'failed
                        sTestCaseStatus = " Failed"
                    End If
                    If (clsAcceptanceTest.lstTestCases(iIndex).iStatus And 8) <> 0 Then 'skipped
                        sTestCaseStatus = " Skipped"
                    End If

                    If (clsAcceptanceTest.lstTestCases(iIndex).iStatus And 32) <> 0 Then 'picture required
                        sTestCaseStatus += ", picture required"

                        If (clsAcceptanceTest.lstTestCases(iIndex).iStatus And 64) <> 0 Then 'picture file selected
                            sTestCaseStatus += ", picture selected"

                        Else
                            sTestCaseStatus += ", NO picture selected"
                        End If 'Check if picture file selected

                    End If 'Check if picture required

                Else

                    'Status not empty and not postposted but has error
                    sTestCaseStatus = "FAILED!"

                End If 'Check status of test case

                ' Same status logic as the power converter report, right-aligned to end at 550.
                mod_PDFGenerator_WriteSingleTextLine(sTestCaseStatus, ciXPosMax, X, ciCRLFTextSize10, 10, True, True)

                Select Case clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sMode

                    Case "Manual"
                        'Manual test does not have a "Write Line", but need to have a line spacing
                        X += ciCRLFTextSize10

                    Case "Measure" 'Test Case type ---------------------------------------------------------------------------------------------------------
                        mod_PDFGenerator_WriteSingleTextLine("Result:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)

                        mod_PDFGenerator_WriteSingleTextLine("Expected value: " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sExpectedValue & _
                                                             clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sMeasuredValueUnit & _
                                                             " Measured value: " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sMeasuredValue & _
                                                             clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sMeasuredValueUnit & _
                                                             " Tolerance: " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sTolerance, _
                                                             ciYPosTestCasesContent, X, 24, 10, False, False)
                    Case "Interlock"
                        mod_PDFGenerator_WriteSingleTextLine("Result:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)
                        mod_PDFGenerator_WriteSingleTextLine(
                            "Interlock sink point USI no: " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sUSINr &
                            " Module no: " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sModuleNr &
                            " Interlockbit: " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sInterlockbit, ciYPosTestCasesContent, X, 24, 10, False, False)

                    Case "LoadPicture" 'Test Case type ---------------------------------------------------------------------------------------------------------
                        '-----------------------------------------------------------------------
                        'Writing Picture file to pdf if available
                        '-----------------------------------------------------------------------

                        mod_PDFGenerator_WriteSingleTextLine("Result:", ciYPosTestCasesHeadLines, X, ciCRLFTextSize10, 10, True, False)
                        ' The predicted page is the one after the current page, and the total is
                        ' the count from the previous pass.
                        mod_PDFGenerator_WriteSingleTextLine("A picture had to be created by the user. You can find this on the next page (" & _
                                                             (iPageCounter + 1).ToString & "/" & iTotalNrPages.ToString & ").", _
                                                             ciYPosTestCasesContent, _
                                                             X, _
                                                             ciCRLFTextSize10, 10, False, False)
                        ' Here the picture path is printed in bold, with offset 0.
                        mod_PDFGenerator_WriteSingleTextLine(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sPictureFileNameAndPath, ciYPosTestCasesContent, X, 0, 10, True, False)

                        If File.Exists(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sPictureFileNameAndPath) = True Then

                            Try

                                Dim imgTestCasePicture As Image = Image.GetInstance(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sPictureFileNameAndPath)
                                imgTestCasePicture.RotationDegrees = 90 'rotate 90 degrees

                                sglPicHeight = imgTestCasePicture.Height
                                sglPicWidth = imgTestCasePicture.Width

                                'proportional resize is done by itextsharp, we need to resize only if the pic is too big
                                If sglPicHeight > 490 Then
                                    imgTestCasePicture.ScaleAbsoluteHeight(490) '420
                                Else
                                    imgTestCasePicture.ScaleAbsoluteHeight(sglPicHeight)
                                End If

                                If sglPicWidth > 714 Then
                                    imgTestCasePicture.ScaleAbsoluteWidth(714) '420
                                Else
                                    imgTestCasePicture.ScaleAbsoluteWidth(sglPicWidth)
                                End If

                                mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                                iPageCounter += 1

                                'Write Image to PDF file
                                oDoc.NewPage()
                                X = ciYPosFirstTextLine
                                ' Bottom-based position, as in the power converter report: the
                                ' lower left corner goes to x 60, 62 points above the bottom edge.
                                imgTestCasePicture.SetAbsolutePosition(60, X)
                                oDoc.Add(imgTestCasePicture)

                                ' After the last test case, the footer written after the loop
                                ' closes the picture page.
                                If iIndex < (clsAcceptanceTest.lstTestCases.Count - 1) Then

                                    mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                                    iPageCounter += 1
                                    oDoc.NewPage()
                                    X = ciYPosFirstTextLine

                                End If 'If iIndex < (clsAcceptanceTest.lstTestCases.Count - 1) Then

                            Catch

                                'Try to create *.BMP format picture file form existing *.jpg file
                                If mod_PDFGenerator_ConvertBMP(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sPictureFileNameAndPath, Imaging.ImageFormat.Bmp) = True Then
                                    ShowMsg("The picture file " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sPictureFileNameAndPath & " will be converted into a *.BMP picture.", ShowMsgImage.iInfo)

                                    Dim sNewFilePath As String = Path.GetDirectoryName(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sPictureFileNameAndPath)

                                    sNewFilePath &= "\" & Path.GetFileNameWithoutExtension(clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sPictureFileNameAndPath)
                                    sNewFilePath &= ".BMP"

                                    ' Loads the copy next to the original, which carries the same
                                    ' base name with ".BMP".
                                    Dim imgTestCasePicture As Image = Image.GetInstance(sNewFilePath)
                                    imgTestCasePicture.RotationDegrees = 90 'rotate 90 degrees


                                    sglPicHeight = imgTestCasePicture.Height
                                    sglPicWidth = imgTestCasePicture.Width

                                    'proportional resize is done by itextsharp, we need to resize only if the pic is too big
                                    If sglPicHeight > 490 Then
                                        imgTestCasePicture.ScaleAbsoluteHeight(490) '420
                                    Else
                                        imgTestCasePicture.ScaleAbsoluteHeight(sglPicHeight)
                                    End If

                                    ' The copy is capped at 738 points wide and 490 high.
                                    If sglPicWidth > 738 Then
                                        imgTestCasePicture.ScaleAbsoluteWidth(738) '420
                                    Else
                                        imgTestCasePicture.ScaleAbsoluteWidth(sglPicWidth)
                                    End If

                                    mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                                    iPageCounter += 1

                                    'Write Image to PDF file
                                    oDoc.NewPage()
                                    X = ciYPosFirstTextLine
                                    imgTestCasePicture.SetAbsolutePosition(60, X)
                                    oDoc.Add(imgTestCasePicture)

                                    If iIndex < (clsAcceptanceTest.lstTestCases.Count - 1) Then

                                        mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
                                        iPageCounter += 1
                                        oDoc.NewPage()
                                        X = ciYPosFirstTextLine

                                    End If 'If iIndex < (clsAcceptanceTest.lstTestCases.Count - 1) Then
                                Else
                                    ' Without a copy the picture is left out, and the following
                                    ' test case continues on the current page.
                                    ShowMsg("ERROR!: " & clsAcceptanceTest.lstTestCases(iIndex).TestCaseDetails.sPictureFileNameAndPath & " Not converted in *.BMP format", ShowMsgImage.iError)
                                End If 'If mod_PDFGenerator_ConvertBMP(...) = True Then

                            End Try

                        Else
                            'Picture file Not Found
                            X += ciCRLFTextSize10

                            ' A skipped test case writes an empty string, which draws nothing but
                            ' still steps 24. Any other status reports the missing file.
                            If (clsAcceptanceTest.lstTestCases(iIndex).iStatus And 8) <> 0 Then 'skipped

                                mod_PDFGenerator_WriteSingleTextLine("", ciLeftMargin, X, 24, 10, True, False)

                            Else

                                mod_PDFGenerator_WriteSingleTextLine("ERROR! Picture file not found.", ciYPosTestCasesContent, X, 24, 10, True, False)

                            End If

                        End If

                End Select

            Next

            'FOOTER ON LAST PAGE
            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)
            ' The counter now holds the number of the results page.
            iPageCounter += 1 'add 1 to PageCounter

            ' -- here new or other page
            oDoc.NewPage() 'Create new page in pdf file.
            X = ciYPosFirstTextLine

            mod_PDFGenerator_WriteSingleTextLine("Overall results:", ciLeftMargin, X, 5, 14, True, False)
            mod_PDFGenerator_DrawLine(ciLeftMargin, X, ciRightMargin, X)

            ' The count rows start at 92, 12 points apart. No result circles or signature lines
            ' follow in this report.
            iBlockCursor = 92 '602

            mod_PDFGenerator_WriteSingleTextLine("Sum of TestCase(s): " & clsAcceptanceTest.lstTestCases.Count.ToString, ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Successfully tested TestCase(s): " & clsAcceptanceTest.iNumberOfSuccessfulTestCases.ToString, ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Skipped TestCase(s): " & clsAcceptanceTest.iNumberOfSkippedTestCases.ToString, ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)
            mod_PDFGenerator_WriteSingleTextLine("Failed TestCase(s): " & clsAcceptanceTest.iNumberOfFailedTestCases.ToString, ciLeftMargin, iBlockCursor, ciCRLFTextSize10, 10, True, False)


            'FOOTER ON LAST PAGE
            mod_PDFGenerator_WriteFooter(iPageCounter, sPDFPathAndFileName)

            oDoc.Add(Chunk.NEWLINE)

            'Close the used iText object
            oDoc.Close()
            Writer.Close()
            fsPDFFile.Close()

        Catch exc As Exception
            ' Reports the exception. The return value turns False, so cmdCreatePDF skips the
            ' second pass after a failed first one.
            ShowMsg(exc)
            bAllTestCasesPassed = False

        End Try

        ' On the counting pass the page count is stored whether or not an exception occurred.
        ' After a failed first pass the caller does not start the second.
        If bCalculateTotalNumberOfPages = True Then

            'Now all pages are done, are calculated and the Maximum total number of text page group is stored, here
            iTotalNrPages = iPageCounter

        End If 'If bCalculateTotalNumberOfPages = True Then

        Return bAllTestCasesPassed

    End Function 'mod_PDFGenerator_Generate_ModuleTestPDFReport

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Saves a copy of the picture file in the given image format
    ''' </summary>
    ''' <param name="sBMPFullPath">path + name of the picture file</param>
    ''' <param name="imgFormat">image format of the copy</param>
    ''' <returns>True if the copy was saved</returns>
    ''' --------------------------------------------------------------------------------
    '''
    Friend Function mod_PDFGenerator_ConvertBMP(ByVal sBMPFullPath As String, ByVal imgFormat As System.Drawing.Imaging.ImageFormat) As Boolean
        ' Any failure while loading or saving returns False, and the caller then leaves the
        ' picture out.
        Try
            ' Loads the picture with System.Drawing, and its copy is then written in imgFormat.
            Dim bmpNewImage As Bitmap = New Bitmap(sBMPFullPath)
            Dim sNewFilePath As String = Path.GetDirectoryName(sBMPFullPath)

            sNewFilePath &= "\" & Path.GetFileNameWithoutExtension(sBMPFullPath)
            ' The new extension is the format's name: ImageFormat.Bmp gives "Bmp", so
            ' "C:\P\scope.jpg" is saved as "C:\P\scope.Bmp".
            sNewFilePath &= "." & imgFormat.ToString

            ' Save writes the copy next to the original under that name.
            bmpNewImage.Save(sNewFilePath, imgFormat)

            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function 'mod_PDFGenerator_ConvertBMP

#End Region

#Region " Private Members "

    '''--------------------------------------------------------------------------------
    ''' <summary>
    ''' Writes a text into several lines, lines longer than iMaxNumberOfCharPerLine are wrapped
    ''' </summary>
    ''' <param name="sText">text to write</param>
    ''' <param name="iMaxNumberOfCharPerLine">maximum number of characters per line</param>
    ''' <param name="_iYpos">vertical position</param>
    ''' <param name="sXREPFileNameAndPath">path + name of reportfile (footer)</param>
    ''' --------------------------------------------------------------------------------
    '''
    Private Sub mod_PDFGenerator_WriteMultiTextLines(ByVal sText As String, ByVal iMaxNumberOfCharPerLine As Integer, ByRef _iYpos As Integer, ByVal sXREPFileNameAndPath As String)

        ' Source lines of the text. Each is written in rows of about iMaxNumberOfCharPerLine
        ' characters at x 70. _iYpos is passed by reference, so the caller continues below the
        ' last row.
        Dim strTab1part5 As String()
        Dim bLine As String = ""
        Dim iIndex As Integer = 0
        Dim iSubX As Integer = 0

        ' The split character is chosen by searching from the limit onward. A longer text is split
        ' at carriage returns when one lies at or past the limit and no line feed does. Text up to
        ' the limit, and text with a line feed past it, is split at line feeds.
        If sText.Length > iMaxNumberOfCharPerLine Then

            If sText.IndexOf(ControlChars.Lf, iMaxNumberOfCharPerLine) > 0 Then
                strTab1part5 = sText.Split(ControlChars.Lf)

            ElseIf sText.IndexOf(ControlChars.Cr, iMaxNumberOfCharPerLine) > 0 Then
                strTab1part5 = sText.Split(ControlChars.Cr)

            ElseIf sText.IndexOf(ControlChars.CrLf, iMaxNumberOfCharPerLine) > 0 Then
                strTab1part5 = sText.Split(Convert.ToChar(ControlChars.CrLf))

            Else
                strTab1part5 = sText.Split(ControlChars.Lf)

            End If

        Else

            strTab1part5 = sText.Split(ControlChars.Lf)

        End If

        'Word split so that no line is longer than iMaxNumberOfCharPerLine chars
        For Each sLine As String In strTab1part5

            ' bLine holds the part of the source line still to be written.
            bLine = sLine
            ' The loop runs at most once per iMaxNumberOfCharPerLine characters of the source line,
            ' e.g. twice for a 130-character line with a limit of 110, and ends once the rest was
            ' written whole. An empty source line gives no pass at all, so blank lines in the text
            ' are not printed.
            For iIndex = 0 To (sLine.Length - 1) Step iMaxNumberOfCharPerLine

                ' Only a remainder longer than the limit is cut. A shorter one is written whole
                ' and ends the inner loop.
                If bLine.Length > iMaxNumberOfCharPerLine Then

                    ' The cut goes at the first space at or after the limit, so a row can run past
                    ' iMaxNumberOfCharPerLine to the end of that word. For example, with a space
                    ' at 115 the first row holds 115 characters, and that space is dropped from
                    ' the rest. Without a space there, the row is cut at the limit and no character
                    ' is dropped.
                    iSubX = bLine.IndexOf(" ", iMaxNumberOfCharPerLine)

                    If iSubX = -1 Then
                        iSubX = iMaxNumberOfCharPerLine
                    End If

                    ' Every row checks the cursor first. At or past 800, the page gets its footer
                    ' and NewPage, the counter steps, and the row goes to 62 on the new page, so
                    ' long texts flow across pages.
                    If (_iYpos < ciYPosLastTextLine) = False Then
                        _iYpos = ciYPosFirstTextLine
                        mod_PDFGenerator_WriteFooter(iPageCounter, sXREPFileNameAndPath)
                        oDoc.NewPage()
                        iPageCounter += 1
                    End If

                    mod_PDFGenerator_WriteSingleTextLine(bLine.Substring(0, iSubX), ciYPosTestCasesContent, _iYpos, ciCRLFTextSize10, 10, False, False)
                    ' The kept length is the remaining length minus the cut, less one more when
                    ' the cut fell on a space: 130 characters cut at a space at 115 keep 130 - 115
                    ' - 1 = 14.
                    bLine = mod_Functions_StringRight(bLine, (bLine.Length - iSubX - If(bLine(iSubX) = " "c, 1, 0)))

                Else

                    If (_iYpos < ciYPosLastTextLine) = False Then
                        _iYpos = ciYPosFirstTextLine
                        mod_PDFGenerator_WriteFooter(iPageCounter, sXREPFileNameAndPath)
                        oDoc.NewPage()
                        iPageCounter += 1
                    End If

                    ' The last part of a source line steps 12 like every other row, and Exit For
                    ' moves on to the next source line.
                    mod_PDFGenerator_WriteSingleTextLine(bLine, ciYPosTestCasesContent, _iYpos, ciCRLFTextSize10, 10, False, False)
                    Exit For

                End If

            Next

        Next

    End Sub 'mod_PDFGenerator_WriteMultiTextLines

#End Region

End Module 'mod_PDFGenerator

#End Region 'Declaration and Functions
End Namespace
