' Stand-in for the ShowMessage library (ShowMessage.ShowMessage.ShowMsg, the program's message box; not served by any
' registry), written from how src/ calls it. Text, caption, image, buttons and default button go on to Windows Forms'
' MessageBox; a call that names a font, or a button set that MessageBox lacks (Continue, OK/Abort, Ignore/Cancel), gets
' a small dialog built the same way. Either returns the DialogResult of the button pressed.
Namespace ShowMessage

#Region "   ----- Enumerations -----"

    ''' <summary>
    ''' The image beside the text. src/ names each of the five images under several names; numbers passed instead of
    ''' names (1 with an exception, 2 with a Yes/No/Cancel question) fit this order.
    ''' </summary>
    Public Enum ShowMsgImage
        None = 0
        IMG_None = None
        Std = None
        mcObject = None

        [Error] = 1
        Critical = [Error]
        Critical_Error = [Error]
        EX = [Error]
        Err = [Error]
        Errr = [Error]
        ErrorImage = [Error]
        Error_ = [Error]
        Error_Icon = [Error]
        Error_Renamed = [Error]
        Errormessage = [Error]
        Image_Error = [Error]
        MsgError = [Error]
        Msg_Error = [Error]
        [Stop] = [Error]
        StopHand = [Error]
        Stop_Errors = [Error]
        bError = [Error]
        cError_Image = [Error]
        iERRORImage = [Error]
        iError = [Error]
        iImage_Error = [Error]
        mCritical = [Error]
        mError = [Error]
        mcCRITICAL = [Error]
        smiERROR = [Error]

        Question = 2
        Image_Question = Question
        MsgQuestion = Question
        Msg_Question = Question
        mbQuestion = Question
        smiYESNO = Question

        Warning = 3
        Exclamation = Warning
        IMG_Warning = Warning
        IsAlert = Warning
        WarningIcon = Warning
        WarningImage = Warning
        Warning_Triangle = Warning
        MsgWarning = Warning
        iImage_Warning = Warning
        iWARNINGImage = Warning
        image_warning = Warning
        mExclamation = Warning
        mcWARNING = Warning
        zErrorExclamation = Warning

        Information = 4
        Info = Information
        InfoImage = Information
        Info_16 = Information
        Info_OK = Information
        InformationIcon = Information
        MsgInformation = Information
        iInfo = Information
        image_information = Information
        mcINFORMATION = Information
        OK = Information
        Padlock = Information
    End Enum

    ''' <summary>
    ''' The buttons shown. The first five have the values of MessageBoxButtons (3 is Yes/No/Cancel, as src/ passes
    ''' it); the others are sets that MessageBox lacks. Continue answers DialogResult.OK, as its callers expect.
    ''' </summary>
    Public Enum ShowMsgButtons
        OK = 0
        MsgOK = OK
        IsOKOnlyButton = OK
        mOK = OK
        mcOK = OK

        OKCancel = 1
        OK_Cancel = OKCancel
        MsgOKCANCEL = OKCancel
        mOKCancel = OKCancel
        smbOKCANCEL = OKCancel

        AbortRetryIgnore = 2

        YesNoCancel = 3
        YES_NO_CANCEL = YesNoCancel
        button_yes_no_cancel = YesNoCancel

        YesNo = 4
        YES_NO = YesNo
        Buttons_YesNo = YesNo
        Msg_Button_Yes_No = YesNo
        iButtons_YesNo = YesNo
        iYESNOButtons = YesNo
        mbYesNo = YesNo
        mcYesNo = YesNo
        ''' <summary>Its caller sets the clock on DialogResult.Yes, so it is the Yes/No pair.</summary>
        OK_No = YesNo

        OKAbort = 6
        ContinueCancel = 7
        Continue_AbortCancel = ContinueCancel
        ''' <summary>Ignore and Cancel; there is no help to show.</summary>
        XIgnore__Cancel_Help = 8
    End Enum

    ''' <summary>
    ''' The button that Enter presses, counted from the left; the values times 256 are MessageBoxDefaultButton's. One
    ''' beyond the buttons shown falls back to the last button.
    ''' </summary>
    Public Enum ShowMsgDefaultButton
        Button1 = 0
        [Default] = Button1
        mNone = Button1
        Btn1 = Button1
        Button1_Default = Button1
        DefButton1 = Button1
        First = Button1
        Msg_Default_button_1st = Button1
        iButton1Default = Button1
        iDefaultButton_Yes = Button1
        mbDefaultButton1 = Button1
        YES = Button1

        Button2 = 1
        Second = Button2
        Button_Second = Button2
        DefaultButton_Second = Button2
        IsSecondButton = Button2
        ShowMsgButtonNo = Button2
        No_Is_Default = Button2
        mcSecondButton = Button2
        smdbBut2 = Button2
        ButtonCancel = Button2

        Button3 = 2
        Third = Button3
        Button3_Default = Button3

        Button4 = 3
    End Enum

#End Region

    ''' <summary>
    ''' ShowMsg in the forms src/ calls it: (text, image or its number, caption, font, size), (text, 2nd text, image, buttons,
    ''' default button, caption, font, size), (exception, caption, image) and (text, buttons, caption, image).
    ''' </summary>
    Public Module ShowMessage

        Public Const msgtyp_Info As ShowMsgImage = ShowMsgImage.Information
        Public Const msgtyp_Critical As ShowMsgImage = ShowMsgImage.Critical

#Region "   ----- ShowMsg -----"

        Public Function ShowMsg(ByVal sMessage As String, Optional ByVal eImage As ShowMsgImage = ShowMsgImage.None,
                                Optional ByVal sCaption As String = "", Optional ByVal sFontName As String = "",
                                Optional ByVal iFontSize As Integer = 0) As DialogResult
            Return ShowMsg(sMessage, "", eImage, ShowMsgButtons.OK, ShowMsgDefaultButton.Button1, sCaption, sFontName, iFontSize)
        End Function

        ''' <summary>The image given by its number, as some callers pass it.</summary>
        Public Function ShowMsg(ByVal sMessage As String, ByVal iImage As Integer, Optional ByVal sCaption As String = "",
                                Optional ByVal sFontName As String = "", Optional ByVal iFontSize As Integer = 0) As DialogResult
            Return ShowMsg(sMessage, CType(iImage, ShowMsgImage), sCaption, sFontName, iFontSize)
        End Function

        ''' <summary>sMessage2 follows the text after a blank line; sButton1Text is the caption, as callers pass it.</summary>
        Public Function ShowMsg(ByVal sMessage As String, ByVal sMessage2 As String,
                                Optional ByVal eImage As ShowMsgImage = ShowMsgImage.None,
                                Optional ByVal ButtonSet2 As ShowMsgButtons = ShowMsgButtons.OK,
                                Optional ByVal DefaultButton As ShowMsgDefaultButton = ShowMsgDefaultButton.Button1,
                                Optional ByVal sButton1Text As String = "", Optional ByVal sFontName As String = "",
                                Optional ByVal iFontSize As Integer = 0) As DialogResult
            Dim sText As String = If(String.IsNullOrEmpty(sMessage2), sMessage, sMessage & vbNewLine & vbNewLine & sMessage2)
            Dim aeResults() As DialogResult = ButtonResults(ButtonSet2)
            Dim iDefaultButton As Integer = Math.Min(CInt(DefaultButton), aeResults.Length - 1)

            If String.IsNullOrEmpty(sFontName) AndAlso ButtonSet2 <= ShowMsgButtons.YesNo Then
                Return MessageBox.Show(sText, sButton1Text, CType(ButtonSet2, MessageBoxButtons), ToMessageBoxIcon(eImage),
                                       CType(iDefaultButton * 256, MessageBoxDefaultButton))
            End If
            Return ShowMsgDialog(sText, sButton1Text, ToMessageBoxIcon(eImage), ButtonSet2, aeResults, iDefaultButton, sFontName, iFontSize)
        End Function

        ''' <summary>Shows the exception's message; the caption names where it was caught.</summary>
        Public Function ShowMsg(ByVal sMsg As Exception, Optional ByVal sModuleName As String = "",
                                Optional ByVal iImage As ShowMsgImage = ShowMsgImage.Error) As DialogResult
            Return ShowMsg(sMsg.Message, "", iImage, ShowMsgButtons.OK, ShowMsgDefaultButton.Button1, sModuleName)
        End Function

        Public Function ShowMsg(ByVal sMsg As String, ByVal ButtonSet As ShowMsgButtons, Optional ByVal sTitle As String = "",
                                Optional ByVal iImage As ShowMsgImage = ShowMsgImage.None) As DialogResult
            Return ShowMsg(sMsg, "", iImage, ButtonSet, ShowMsgDefaultButton.Button1, sTitle)
        End Function

#End Region

#Region "   ----- Dialog -----"

        Private Function ButtonResults(ByVal eButtons As ShowMsgButtons) As DialogResult()
            Select Case eButtons
                Case ShowMsgButtons.OKCancel, ShowMsgButtons.ContinueCancel
                    Return {DialogResult.OK, DialogResult.Cancel}
                Case ShowMsgButtons.AbortRetryIgnore
                    Return {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case ShowMsgButtons.YesNoCancel
                    Return {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case ShowMsgButtons.YesNo
                    Return {DialogResult.Yes, DialogResult.No}
                Case ShowMsgButtons.OKAbort
                    Return {DialogResult.OK, DialogResult.Abort}
                Case ShowMsgButtons.XIgnore__Cancel_Help
                    Return {DialogResult.Ignore, DialogResult.Cancel}
                Case Else
                    Return {DialogResult.OK}
            End Select
        End Function

        Private Function ToMessageBoxIcon(ByVal eImage As ShowMsgImage) As MessageBoxIcon
            Select Case eImage
                Case ShowMsgImage.Error
                    Return MessageBoxIcon.Error
                Case ShowMsgImage.Question
                    Return MessageBoxIcon.Question
                Case ShowMsgImage.Warning
                    Return MessageBoxIcon.Warning
                Case ShowMsgImage.Information
                    Return MessageBoxIcon.Information
                Case Else
                    Return MessageBoxIcon.None
            End Select
        End Function

        ''' <summary>The message box in the caller's font: image left of the text, the buttons below on the right.</summary>
        Private Function ShowMsgDialog(ByVal sText As String, ByVal sCaption As String, ByVal eIcon As MessageBoxIcon,
                                       ByVal eButtons As ShowMsgButtons, ByVal aeResults() As DialogResult,
                                       ByVal iDefaultButton As Integer, ByVal sFontName As String, ByVal iFontSize As Integer) As DialogResult
            Using frmMsg As New Form With {.Text = sCaption, .FormBorderStyle = FormBorderStyle.FixedDialog,
                                           .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False,
                                           .ShowInTaskbar = False, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
                If Not String.IsNullOrEmpty(sFontName) Then frmMsg.Font = New Font(sFontName, If(iFontSize > 0, iFontSize, 8.25F))
                Dim tlpMsg As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .RowCount = 2, .Padding = New Padding(12)}
                Dim icoImage As Icon = Nothing
                Select Case eIcon
                    Case MessageBoxIcon.Error : icoImage = SystemIcons.Error
                    Case MessageBoxIcon.Question : icoImage = SystemIcons.Question
                    Case MessageBoxIcon.Warning : icoImage = SystemIcons.Warning
                    Case MessageBoxIcon.Information : icoImage = SystemIcons.Information
                End Select
                If icoImage IsNot Nothing Then
                    tlpMsg.Controls.Add(New PictureBox With {.Image = icoImage.ToBitmap(), .SizeMode = PictureBoxSizeMode.AutoSize,
                                                             .Margin = New Padding(0, 0, 12, 0)}, 0, 0)
                End If
                tlpMsg.Controls.Add(New Label With {.Text = sText, .AutoSize = True, .MaximumSize = New Size(640, 0)}, 1, 0)

                Dim flpButtons As New FlowLayoutPanel With {.AutoSize = True, .Anchor = AnchorStyles.Right, .Margin = New Padding(0, 12, 0, 0)}
                For Each eResult As DialogResult In aeResults
                    Dim sButtonText As String = If(eButtons = ShowMsgButtons.ContinueCancel AndAlso eResult = DialogResult.OK, "Continue", eResult.ToString())
                    Dim btnResult As New Button With {.Text = sButtonText, .DialogResult = eResult, .AutoSize = True}
                    flpButtons.Controls.Add(btnResult)
                    If eResult = DialogResult.Cancel OrElse aeResults.Length = 1 Then frmMsg.CancelButton = btnResult
                Next
                tlpMsg.Controls.Add(flpButtons, 0, 1)
                tlpMsg.SetColumnSpan(flpButtons, 2)
                frmMsg.Controls.Add(tlpMsg)

                frmMsg.AcceptButton = CType(flpButtons.Controls(iDefaultButton), Button)
                frmMsg.ActiveControl = flpButtons.Controls(iDefaultButton)
                Return frmMsg.ShowDialog()
            End Using
        End Function

#End Region

    End Module

End Namespace
