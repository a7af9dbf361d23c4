' A form that turns two rich text boxes into a QR label: one holds the text to encode, the other a
' caption to show. Every edit of either box validates lengths and rebuilds the image through
' mod_Functions_GenQR, sized to the picture box. The new image is shown and also stored in
' FriendGlobal_QR_Label2Print. Printing draws that stored image, so it reflects the last
' successful rebuild.
Namespace Power_Config_Advanced
Friend Class frm_QR_CodeGen

    ''' <summary>
    ''' Thrown only by the TextChanged handler for over-long input and caught there, so it never
    ''' leaves this form.
    ''' </summary>
    Public Class StringTooLong
        Inherits ApplicationException
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Private Sub LoadThisForm_Load(sender As Object,
                              e As EventArgs) Handles MyBase.Load

        ToolTip()

    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object,
                                      ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' CloseReason used to determine the reason the form closing
        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall
                ' Used for when application exit...

            Case CloseReason.TaskManagerClosing
                ' Used when windows Task Manager Closes task...

            Case CloseReason.UserClosing
                ' Used when user clicks the on screen X...
                ' or Alt-F4 X...

            Case CloseReason.WindowsShutDown
                ' Used on windows shutdown...

        End Select


    End Sub

    Private Sub ToolTip()

        ttp_QR_Gen.SetToolTip(rtf_Text2code, "Add here the text to code")
        ttp_QR_Gen.SetToolTip(rtf_Text2Show, "Add here the text to show in the picture")
        ttp_QR_Gen.SetToolTip(pbo_QR_Code, "QR code generated Label")
        ttp_QR_Gen.SetToolTip(btn_print, "Click here to print the QR code generated")
        ttp_QR_Gen.SetToolTip(btn_copy, "Click here to copy the text to display to the text to code")

    End Sub

    ''' <summary>
    ''' Setting rtf_Text2code.Text raises its TextChanged, so copying also rebuilds the image.
    ''' </summary>
    Private Sub btn_copy_Click(sender As Object, e As EventArgs) Handles btn_copy.Click

        rtf_Text2code.Text = rtf_Text2Show.Text

    End Sub

    Friend Sub rtf_Text2xxx_TextChanged(sender As Object, e As EventArgs) Handles rtf_Text2code.TextChanged, rtf_Text2Show.TextChanged

        ' Both boxes share this handler, and the box's Name decides which limit applies.
        Dim txb As RichTextBox = CType(sender, RichTextBox)
        Dim str2Code As String = String.Empty


        Try

            If txb.Name = "rtf_Text2code" Then
                ' Each LF is followed by an added CR, so "a" LF "b" (3 characters) becomes 4.
                For i = 0 To txb.Text.Length - 1
                    If txb.Text(i) = Convert.ToChar(10) Then

                        str2Code = str2Code & txb.Text(i) & Convert.ToChar(13)

                    Else

                        str2Code = str2Code & txb.Text(i)

                    End If
                Next
                ' The limit counts the added CRs: 33 characters with one line break give 34 and
                ' pass, but with two give 35 and fail.
                If str2Code.Length > 34 Then
                    Throw New StringTooLong("Text to code too long")
                End If
            Else
                ' The caption limit uses its raw length, and the encoded text is rebuilt with the
                ' same LF-to-LF-CR step.
                If txb.Text.Length > 32 Then
                    Throw New StringTooLong("Text to display too long")
                End If
                ' The code keeps the text to code when only the text to show changes.
                str2Code = rtf_Text2code.Text.Replace(Convert.ToChar(10), Convert.ToChar(10) & Convert.ToChar(13))
            End If
            ' The old image is disposed only after the new one replaces it in both the picture box
            ' and the global.
            Dim oldImage As Image = pbo_QR_Code.Image
            pbo_QR_Code.Image = mod_Functions_GenQR(rtf_Text2Show.Text, str2Code, pbo_QR_Code.Width, pbo_QR_Code.Height)
            FriendGlobal_QR_Label2Print = pbo_QR_Code.Image
            If oldImage IsNot Nothing Then
                oldImage.Dispose()
            End If

        Catch DataEX As StringTooLong

            ' Input that is too long throws before the rebuild, so the previous image and global
            ' stay as they were.
            ShowMessage.ShowMessage.ShowMsg(DataEX.Message)

        Catch ex As Exception

            ShowMessage.ShowMessage.ShowMsg(ex.Message)

        End Try

    End Sub

    Friend Sub btn_print_Click(sender As Object, e As EventArgs) Handles btn_print.Click

        pdt_PrintDocument.Print()

    End Sub

    Private Sub pdt_PrintDocument_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pdt_PrintDocument.PrintPage

        Dim objGraphix As Graphics = e.Graphics

        ' Draws the stored image at the page's top-left corner at its own size, as a single page.
        objGraphix.DrawImage(FriendGlobal_QR_Label2Print, 0, 0, FriendGlobal_QR_Label2Print.Width, FriendGlobal_QR_Label2Print.Height)

    End Sub
End Class
End Namespace
