Namespace Power_Config_Advanced
''' <summary>
''' Helpers for the text boxes of the module forms.
''' </summary>
Module mod_TextBoxes

    ''' <summary>
    ''' Takes back the change mark of a form: the leading asterisk of its title is removed.
    ''' </summary>
    Friend Sub mod_TextBoxes_ResetChangeOnTextBoxChange(ByVal frmActiveForm As Form)
        If frmActiveForm IsNot Nothing Then
            If frmActiveForm.Text.IndexOf("*") = 0 Then frmActiveForm.Text = frmActiveForm.Text.Remove(0, 1)
        End If
    End Sub

End Module
End Namespace
