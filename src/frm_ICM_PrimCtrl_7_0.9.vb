Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
	Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Handler with the standard EventArgs signature. It only queues "RD" requests and does not
    ''' read any replies.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)
        ' request data for all logger channels used by this form
        If ProjectWideVariables.bDataLoggerCapturesData Then
            If ProjectWideVariables.bFT_DeviceOpen Then

                ' Logger channel slots run from 1 to 20 inclusive.
                For iCount As Integer = 1 To 20
                    ' A channel counts for this form when this form's name contains the stored
                    ' owner string. Because "And" is used, both sides are always evaluated.
                    If FriendGlobal_strctDataLogger(iCount).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iCount).sDLChannelInUseByThisForm) Then
                        ' String.Contains is case-sensitive. The first matching ElseIf wins, so a
                        ' name matching several keywords sends only one request. Two channels of
                        ' the same kind queue the same request twice.
                        If FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' A comparator channel needs two reads: potentiometer values, then
                            ' comparator values.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Temperature") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Controller3") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_Controller_3_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Controller1") Or FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Adder1") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Controller2") Or FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Adder2") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iCount).sDLCurrentChannelName.Contains("Waterflow") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next iCount
            End If
        End If

    End Sub

End Class
End Namespace
