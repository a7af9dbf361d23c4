' Decodes a received data string for one ACM 7.0 form, with the FSP number choosing how it is
' read. The form comes from the USI and module numbers, and the sub returns early if none is
' found. FSP numbers with an empty case or no case leave the form unchanged.
Option Strict On

Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Module mod_USIDecoder_ACM_7_0

    Friend Sub ACMUSIDecoder_7_0(ByVal iUSINr As Integer, ByVal iModuleNr As Integer, ByVal iFSPNr As Integer, ByVal sDataToBeDecoded As String)

        Dim myFormHandler As frm_ACM_7_0 = CType(mod_Functions_FormSelect(iUSINr, iModuleNr), frm_ACM_7_0)
        Dim dTempReadDoubleValue As Double = 0.0
        Dim iTempReadIntegerValue As Integer = 0

        Dim myTempDisplayText As Windows.Forms.Label = Nothing
        Dim myTempTextInputTextBox As Windows.Forms.TextBox = Nothing

        If IsNothing(myFormHandler) = True Then Exit Sub


        Select Case iFSPNr

            Case mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus")

            Case mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks")

                For i As Integer = 0 To 15
                    ' Characters 6 to 9 and 10 to 13 are each read as a hex word. Bit i of the
                    ' first gives interlock i's not-memorized flag, and bit i of the second gives
                    ' its not-pending flag. For example, "0003" in the first word marks interlocks
                    ' 0 and 1.
                    myFormHandler.FriendClass_strctInterlockData(i).bInterlockNotMemorized = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 6, 4)), i)
                    myFormHandler.FriendClass_strctInterlockData(i).bInterlockNotPending = mod_Functions_CheckIfSpecificBitIsSet(CULng("&h0" & Mid(sDataToBeDecoded, 10, 4)), i)
                Next

            Case mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable")

            Case mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber")
                ' Twelve characters from position 6 are copied unparsed.
                myFormHandler.tboSerialNumber.Text = Mid(sDataToBeDecoded, 6, 12)

            Case mod_Convert_FSPStringIntoInteger("FSP011_InterlocksEnable")
                ShowMsg(Mid(sDataToBeDecoded, 6, 4))

            Case mod_Convert_FSPStringIntoInteger("FSP053_ModuleTemperatures")

            Case mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values")

        End Select


    End Sub


End Module
End Namespace
