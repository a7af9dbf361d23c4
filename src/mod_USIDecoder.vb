' Decodes one reply string from the USI link and acts on it by kind. A reply with the ACK
' character (code 6) in its first six characters moves the pending-command flag in
' iSendingCommmandToMFU from 16 to 32. One with NAK (code 21) moves it to 64 and shows an alert
' with the error code. Any other non-empty string is a data reply: USI, module and opcode are read
' from fixed hex positions, and the reply is stored in FriendGlobal_strctModuleInfo, forwarded
' through mod_Events_ForwardReadFSPData, or forwarded and then passed to a decoder chosen by the
' module type recorded for that USI and module.
Namespace Power_Config_Advanced
Module mod_USIDecoder

    Friend PosCntMemory As Int32
    Friend testtext As String
    Private messagesLock As New Object

    ''' <summary>
    ''' Takes one reply string, with positions counted from 1 as in Mid. USI and module are each
    ''' read from a single hex digit, so they range from 0 to 15 and are used directly as indexes
    ''' into FriendGlobal_strctModuleInfo.
    ''' </summary>
    Friend Sub DecodeUSIString(ByVal sDataToBeDecoded As String)

        Dim iOPCode As Int32
        Dim iUSI As Int32
        Dim iModule As Int32

        ' InStr returns a 1-based position or 0, so >= 1 means ChrW(6) appears anywhere in the
        ' first six characters, not only at the start. Left returns the whole string when it is
        ' shorter than six.
        If InStr(Left(sDataToBeDecoded, 6), ChrW(6)) >= 1 Then
            ' USI and module are the single hex digits at characters 2 and 3; for example "B"
            ' gives Val("&HB") = 11.
            iUSI = CType(Val("&H" & Mid(sDataToBeDecoded, 2, 1)), Int16)
            iModule = CType(Val("&H" & Mid(sDataToBeDecoded, 3, 1)), Int16)
            ' In ACK replies the opcode is characters 5-6. For example, "0A" gives 10.
            iOPCode = CType(Val("&H" & Mid(sDataToBeDecoded, 5, 2)), Int32)
            ' Only an ACK for opcode 10 from USI 0, module 0 completes a pending command. The And
            ' here is the non-short-circuit Boolean And, so all three comparisons are evaluated.
            If iUSI = 0 And iModule = 0 And iOPCode = 10 Then
                ' The integer result of And is read as a Boolean, so the test is true whenever bit
                ' 16 is set, and an ACK with no pending command leaves the flags unchanged. Other
                ' bits are kept: 16 becomes 32, and 17 becomes 33.
                If ProjectWideVariables.iSendingCommmandToMFU And 16 Then
                    ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU And Not 16
                    ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU Or 32
                End If
            End If
        ElseIf InStr(Left(sDataToBeDecoded, 6), ChrW(21)) >= 1 Then
            ' NAK reply: characters 5-6 carry the error code rather than an opcode, so a NAK from
            ' USI 0, module 0 is taken as the answer to the pending command.
            iUSI = CType(Val("&H" & Mid(sDataToBeDecoded, 2, 1)), Int16)
            iModule = CType(Val("&H" & Mid(sDataToBeDecoded, 3, 1)), Int16)
            ' The error code comes from the same characters 5-6 that hold the opcode in an ACK.
            ' For "1F" it is 31, and the message below shows it as h1F/d31.
            Dim iValue As Int32 = CType(Val("&H" & Mid(sDataToBeDecoded, 5, 2)), Int32)
            If iUSI = 0 And iModule = 0 Then
                ' This is the same pending-command test as for ACK, but failure is marked with bit
                ' 64 instead of 32, so 16 becomes 64.
                If ProjectWideVariables.iSendingCommmandToMFU And 16 Then
                    ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU And Not 16
                    ProjectWideVariables.iSendingCommmandToMFU = ProjectWideVariables.iSendingCommmandToMFU Or 64
                End If
            End If
            If iOPCode = 10 Then
                If ProjectWideVariables.iReadingInterlocksFSP004 And 3 Then
                    ProjectWideVariables.iReadingInterlocksFSP004 = ProjectWideVariables.iReadingInterlocksFSP004 And Not 2
                    ProjectWideVariables.iReadingInterlocksFSP004 = ProjectWideVariables.iReadingInterlocksFSP004 Or 8
                End If
            End If
            Dim sErrMsg As String = "NACK received! From USI " & CStr(iUSI) & " Module " & CStr(iModule) & " ErrCode h" & Hex(iValue) & "/d" & CStr(iValue)
            ' The alert is shown for every NAK, whatever its USI and module, after the flags above
            ' have been updated.
            ShowMessage.ShowMessage.ShowMsg(sErrMsg, "", ShowMessage.ShowMsgImage.IsAlert, ShowMessage.ShowMsgButtons.IsOKOnlyButton, ShowMessage.ShowMsgDefaultButton.IsSecondButton, "Alert!", "Microsoft Sans Serif", 8)
        Else
            ' In data replies the opcode starts one character earlier than in ACK and NAK replies,
            ' at characters 4-5.
            iUSI = CType(Val("&H" & Mid(sDataToBeDecoded, 2, 1)), Int16)
            iModule = CType(Val("&H" & Mid(sDataToBeDecoded, 3, 1)), Int16)
            iOPCode = CType(Val("&H" & Mid(sDataToBeDecoded, 4, 2)), Int32)
            ' An empty string is left unprocessed. Mid on it gives empty text, so the USI, module
            ' and opcode parsed above are all 0.
            If sDataToBeDecoded = "" Then
                sDataToBeDecoded = sDataToBeDecoded

            Else
                ' When the diagnostics flag is set, the raw reply is only forwarded. No module
                ' data is stored and no decoder runs.
                If ProjectWideVariables.bReadDataForDiagnosticPurposesOnly Then
                    mod_Events_ForwardReadFSPData(sDataToBeDecoded)
                Else
                    ' Each comparison converts an FSP name to its opcode number at the time of the
                    ' test. A descriptor reply is only stored: it is neither forwarded nor
                    ' dispatched.
                    If iOPCode = mod_Convert_FSPStringIntoInteger("FSP000_ModulDescriptorStructure") Then
                        ' Fields are cut at fixed offsets and kept as text, not converted. For
                        ' example, characters 8-9 hold the class, 10-11 the subclass, and 55-64
                        ' the ten-character description. A reply shorter than 64 characters leaves
                        ' the later fields empty or truncated, because Mid returns only what is
                        ' there.
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wModuleClass = Mid(sDataToBeDecoded, 8, 2)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wModuleSubClass = Mid(sDataToBeDecoded, 10, 2)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_ISerial = Mid(sDataToBeDecoded, 12, 4)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wVendorID = Mid(sDataToBeDecoded, 16, 2)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_IProductID = Mid(sDataToBeDecoded, 18, 4)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wHWMajorRelease = Mid(sDataToBeDecoded, 22, 2)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wHWMinorRelease = Mid(sDataToBeDecoded, 24, 4)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.sHWDate = Mid(sDataToBeDecoded, 28, 6)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wFWMajorRelease = Mid(sDataToBeDecoded, 34, 2)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wFWMinorRelease = Mid(sDataToBeDecoded, 36, 4)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.sFWDate = Mid(sDataToBeDecoded, 40, 6)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wUSI = Mid(sDataToBeDecoded, 46, 2)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_bDeviceMaxSpeed = Mid(sDataToBeDecoded, 48, 1)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_wAttributes = Mid(sDataToBeDecoded, 49, 2)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.s_IMaxPower = Mid(sDataToBeDecoded, 51, 4)
                        FriendGlobal_strctModuleInfo(iUSI, iModule).MDS.sDescription = Mid(sDataToBeDecoded, 55, 10)
                    Else
                        If iOPCode = mod_Convert_FSPStringIntoInteger("FSP004_Interlocks") Then
                            ' And 3 is nonzero when bit 1 or bit 2 is set, and bit 2 is then
                            ' swapped for bit 4, so 2 becomes 4 and 3 becomes 5. The NAK branch
                            ' sets 8 instead. After this the reply still goes on to the forwarding
                            ' and dispatch below.
                            If ProjectWideVariables.iReadingInterlocksFSP004 And 3 Then
                                ProjectWideVariables.iReadingInterlocksFSP004 = ProjectWideVariables.iReadingInterlocksFSP004 And Not 2
                                ProjectWideVariables.iReadingInterlocksFSP004 = ProjectWideVariables.iReadingInterlocksFSP004 Or 4
                            End If
                        ElseIf iOPCode = mod_Convert_FSPStringIntoInteger("FSP017_DataStorageStatus") Then
                            ' These three opcodes are forwarded and the method returns early, so
                            ' the module-specific decoders never receive them.
                            mod_Events_ForwardReadFSPData(sDataToBeDecoded)
                            Exit Sub
                        ElseIf iOPCode = mod_Convert_FSPStringIntoInteger("FSP018_DataStorageCfg") Then
                            mod_Events_ForwardReadFSPData(sDataToBeDecoded)
                            Exit Sub
                        ElseIf iOPCode = mod_Convert_FSPStringIntoInteger("FSP229_SW_HighSpeedStream_Synchronized") Then
                            mod_Events_ForwardReadFSPData(sDataToBeDecoded)
                            Exit Sub
                        End If
                        ' Every other data reply, FSP004 included, is forwarded before the module
                        ' decoder runs. Listeners therefore receive it even for module types that
                        ' the Select does not list.
                        mod_Events_ForwardReadFSPData(sDataToBeDecoded)
                        ' Dispatch is by the module type number recorded for this USI and module,
                        ' not by the opcode. Each decoder receives the parsed USI, module and
                        ' opcode together with the unchanged reply string. A type with no matching
                        ' Case gets no decoding beyond the forward above.
                        Select Case FriendGlobal_strctModuleInfo(iUSI, iModule).MinRequirementsForPCA.iPCAModuleTypeNumber
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_ADC24BitsClass1_7_0
                                ADC24BitClass1Decoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_FPGA_QuD_7_0
                                FPGAQuDDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_ACM_7_0
                                ACMUSIDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_0
                                MFUUSIDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_1
                                MFUUSIDecoder_7_1(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_MFU_7_2
                                MFUUSIDecoder_7_2(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_0
                                MFU_SE_USIDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_1
                                MFU_SE_USIDecoder_7_1(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_2
                                MFU_SE_USIDecoder_7_2(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_3
                                MFU_SE_USIDecoder_7_3(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_MFU_SE_7_4
                                MFU_SE_USIDecoder_7_4(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortA_7_0
                                PSMIIPortAUSIDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortA_7_1
                                PSMIIPortAUSIDecoder_7_1(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_PSMIIPortA_7_2
                                PSMIIPortAUSIDecoder_7_2(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_0
                                SCMIIIPortAUSIDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_1
                                SCMIIIPortA_7_1_USIDecoder(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_2
                                SCMIIIPortA_7_2_USIDecoder(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIIPortA_7_3
                                SCMIIIPortA_7_3_USIDecoder(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_SCMIIPortA
                                SCMIIPortAUSIDecoder(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_InjSepta_7_0
                                SR_InjSeptaUSIDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_InjSepta_7_1
                                SR_InjSeptaUSIDecoder_7_1(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_0
                                TS1MU1USIDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_1
                                TS1MU1USIDecoder_7_1(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_TS1MU1PortA_7_2
                                TS1MU1USIDecoder_7_2(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_WMEPSU
                                WMEPSUUSIDecoder(iUSI, iModule, iOPCode, sDataToBeDecoded)
                            Case enum_PCAModuleTypeNumber.cPCAModuleType_SMM_7_0
                                MMUSIDecoder_7_0(iUSI, iModule, iOPCode, sDataToBeDecoded)
                        End Select
                    End If
                End If
            End If
        End If
    End Sub

End Module
End Namespace
