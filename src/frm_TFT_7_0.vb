' Shows live supply voltages, the serial number and diagnostic bits for one module, whose USI and
' module numbers are parsed from the form's name at load. A timer queues read requests into the
' USB send buffer for whichever tab is selected. It does so only while the device is open, no
' flash programming or parameter write is running, the form is the active unminimized window and
' the module's attribute bit 65536 is set. Responses return through the shared
' mod_Events.evt_modEvents_ForwardReadFSPData event, subscribed at load and unsubscribed only on a
' real close. The handler drops responses for other modules and paints labels per FSP. The two
' live-view check boxes gate both polling and painting, and unchecking one resets its labels to
' placeholders.
Namespace Power_Config_Advanced
Friend Class frm_TFT_7_0
    Implements Ichk_AddConfigurationToParameters

 ' " WHY IS THIS NEEDED ?
 ' " WHY IS THIS NEEDED ?
 ' " WHY IS THIS NEEDED ?
 Private bFormCompletelyLoaded As Boolean = False

 ' " WHY IS THIS NEEDED ?
 ' " WHY IS THIS NEEDED ?
 ' " WHY IS THIS NEEDED ?
 Private iSkipTimerExecutionCounter As Integer

 ''' <summary>
 ''' The getter has no condition and returns True for every instance of this form.
 ''' </summary>
 Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
  Get
   Return True
  End Get
 End Property


 ''' <summary>
 ''' Holds the USI and module numbers decoded in the Load handler. The response filter, the
 ''' attribute lookup in FriendGlobal_strctModuleInfo and every queued read use these two numbers,
 ''' so they must be set before Timer250ms starts.
 ''' </summary>
 Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive


 ''' <summary>
 ''' Order matters: the position is decoded first because the timer and the response handler rely on
 ''' it, and the check boxes are painted next. The timer is enabled only after the event handler is
 ''' attached, so the replies to its first requests are not lost.
 ''' </summary>
 Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

  ' " get the serial number, the module name and the module position out of the name of the form !!
  ' " get the serial number, the module name and the module position out of the name of the form !!
  ' " get the serial number, the module name and the module position out of the name of the form !!
  ' " the form is created in the form frm_PowerConfiguration//
  ' " the form is created in the form frm_PowerConfiguration//
  ' " the form is created in the form frm_PowerConfiguration//
  ' " the form is created in the form frm_PowerConfiguration//
  If Name.Contains("USI No.:") Then
   ' Takes exactly the two characters after each label, e.g. a name containing "USI No.:03" and
   ' "Module No.:12" yields 3 and 12. Two characters that are not a number, such as a digit
   ' followed by a letter, make Convert.ToInt32 throw a FormatException.
   strctModulePosition.iUSINr = Convert.ToInt32(Name.Substring(Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
   strctModulePosition.iModuleNr = Convert.ToInt32(Name.Substring(Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
  Else
   ' On failure only a message is shown; the position fields keep the values they already had and
   ' loading continues, so the timer and the handler still run with them.
   ShowMessage.ShowMessage.ShowMsg("The form name decoding is failed [TFT].", ShowMessage.ShowMsgImage.mcObject)
  End If

  ' Calling the handler directly with each check box as sender sets its initial color and caption.
  ' If the box starts unchecked, it also blanks the matching labels before any response can
  ' arrive.
  chk_LiveView_CheckedChanged(chk_DiagnosisLiveView, Nothing)
  chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)


  ' The caption shows the full form name, which carries the USI and module labels parsed above.
  Me.Text = Me.Name


  AddHandlers()

  ' Started last; from here on each tick may queue reads whose replies come back through the
  ' handler attached just above.
  Timer250ms.Enabled = True

 End Sub

 Private Sub AddHandlers()
  ' The event is shared at module level, so this subscription keeps the form reachable and hands
  ' it responses for every module until RemoveHandlers runs; the handler itself filters by
  ' position.
  AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
 End Sub

 Private Sub RemoveHandlers()
  ' Runs only on a real user close; without it the shared event would keep calling into the closed
  ' form.
  RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
 End Sub

 Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
  bFormCompletelyLoaded = True
 End Sub


 ''' <summary>
 ''' Limits in volts handed to mod_Functions_CheckValueSetColor when FSP050 values arrive, one
 ''' max/min pair per rail, e.g. 3.1 to 3.5 for the 3.3 V rail. Being Friend fields, other code in
 ''' the assembly can change them at any time.
 ''' </summary>
 Friend cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
 Friend cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
 Friend cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
 Friend cdMinModuleDigitalPowerPos1_2V As Double = 1.0
 Friend cdMinModuleDigitalPowerPos2_5V As Double = 2.3
 Friend cdMinModuleDigitalPowerPos3_3V As Double = 3.1

 Friend dLEMO_X4_ADC_ActualValue As Double
 Friend sTFTReadModuleSN As String
 Friend lFSP064_StatusAndDiagnostics As ULong


 ''' <summary>
 ''' A user close becomes a minimize unless FriendGlobal_bReallyCloseTheFormDontMinimizeIt was set
 ''' beforehand, and only then does the form detach from the shared event. The flag is cleared after
 ''' every user close, so each real close needs it set again.
 ''' </summary>
 Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
  Select Case e.CloseReason
   Case CloseReason.UserClosing
    ' " the user wants to close this window and thus the module as well,
    ' " but THIS MUST NOT BE !!
    If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
     ' Cancelling keeps the form, its timer and its event subscription alive; while minimized the
     ' timer skips polling.
     e.Cancel = True
     Me.WindowState = FormWindowState.Minimized
    Else
     RemoveHandlers()
    End If
    FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
   Case CloseReason.WindowsShutDown
   Case CloseReason.TaskManagerClosing
   Case CloseReason.ApplicationExitCall
  End Select
 End Sub


 ''' <summary>
 ''' Both check boxes share this handler, and Load also calls it with Nothing as e, so only sender
 ''' is used. Assigning sender to a CheckBox relies on implicit narrowing and would throw
 ''' InvalidCastException for any other control. The Name test then picks which label set belongs to
 ''' the box.
 ''' </summary>
 Private Sub chk_LiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged, chk_DiagnosisLiveView.CheckedChanged

  Dim Local_chk_LiveView As CheckBox

  Local_chk_LiveView = sender

  If Local_chk_LiveView.Checked Then
   Local_chk_LiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
   Local_chk_LiveView.Text = "Live View Enabled"
  Else
   Local_chk_LiveView.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
   Local_chk_LiveView.Text = "Live View Disabled"
  End If

  ' Blanking on uncheck keeps stale readings from staying on screen once polling and painting
  ' stop. Rechecking leaves the placeholders until the next response repaints them.
  If Local_chk_LiveView.Name = "chk_EnvironmentLiveView" And Local_chk_LiveView.Checked = False Then
   lbl_ModuleDigitalPowerPos1_2V.Text = "- - -"
   lbl_ModuleDigitalPowerPos2_5V.Text = "- - -"
   lbl_ModuleDigitalPowerPos3_3V.Text = "- - -"
   lbl_LEMO_X4_ADC_ActualValue.Text = "- - -"
   lbl_ModuleSerialNumber.Text = "- - -"
   lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEMO_X4_ADC_ActualValue.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_ModuleSerialNumber.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
  End If

  ' The same reset for the diagnosis tab, covering every label that the FSP064 branch paints.
  If Local_chk_LiveView.Name = "chk_DiagnosisLiveView" And Local_chk_LiveView.Checked = False Then
   lbl_LEDH3.Text = "- - -"
   lbl_LEDH4.Text = "- - -"
   lbl_LEDH5.Text = "- - -"
   lbl_LEDH6.Text = "- - -"
   lbl_LED_nREMOTE_LOCAL.Text = "- - -"
   lbl_LEDOff.Text = "- - -"
   lbl_LEDOn.Text = "- - -"
   lbl_LEDReset.Text = "- - -"
   lbl_LEMOTriggerOut1_X1.Text = "- - -"
   lbl_LEMOTriggerOut2_X2.Text = "- - -"
   lbl_LEMOTriggerIn2_X4.Text = "- - -"
   lbl_LEMOTriggerIn1_X3.Text = "- - -"
   lbl_StatusButtonON.Text = "- - -"
   lbl_StatusButtonOFF.Text = "- - -"
   lbl_StatusButtonRESET.Text = "- - -"
   lbl_Switch_nRemote_Local.Text = "- - -"
   lbl_LEDH3.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEDH4.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEDH5.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEDH6.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LED_nREMOTE_LOCAL.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEDOff.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEDOn.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEDReset.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEMOTriggerOut1_X1.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEMOTriggerOut2_X2.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEMOTriggerIn2_X4.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_LEMOTriggerIn1_X3.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_StatusButtonON.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_StatusButtonOFF.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_StatusButtonRESET.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
   lbl_Switch_nRemote_Local.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
  End If

 End Sub

 ''' <summary>
 ''' Runs for every forwarded read response from any module, so the position check comes first. The
 ''' FSP ids are looked up through mod_Convert on each call and compared with e.iFSP; responses for
 ''' FSPs not listed fall through and change nothing.
 ''' </summary>
 Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
  ' " ONLY HANDLE/EVALUATE THE RESPONSE FROM AN READFSP(xx) IF ...
  ' "
  ' " iUSINr, iModuleNr AND iFSP OF THE RESPONSE AND THE REQUEST
  ' " ARE THE SAME !!
  ' " WITHOUT THIS UNEXPECTED BEHAVIOURS CAN/WILL OCCUR !!
  If (e.iUSINr = strctModulePosition.iUSINr And e.iModuleNr = strctModulePosition.iModuleNr) Then
   Select Case e.iFSP
    ' The serial number is painted whenever its response arrives, without checking
    ' chk_EnvironmentLiveView. The label gets the eight characters starting at index 4 of e.sData,
    ' so the data must be at least 12 characters long or Substring throws.
    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP009_SerialNumber")
     ' " INFORMATION HOW TO READ THE MODULE SERIAL NUMBER !!
     ' " **************************************************************************************
     ' " SerialNumberString: - - - - - - - - - - - - - - - - - CA 8E 05 00 6D 00 00 0x00
     ' " SerialNumberString ist 8 Bytes lang, aber letztlich ist nur das Byte 3 und 4 die
     ' " Seriennummer mit dem typischen Wert 10xxx.
     ' " Byte 3 und 4 kann man daher per Copy aus dem String kopieren und in der GUI verwenden.
     ' " Ich vermute, dass die Werte aus dem Strings RM_SN(0) und (1) stammen. Dass in Reptyp die
     ' " zweite Ziffer weggelassen wird ist dabei richtig.
     ' " **************************************************************************************
     ' " die oben erwaehnte Zahl wird als HEX-Zahl dargestellt und
     ' " die RM_SN ist 1 Zeichen-String. Also RM_SN(1) = LEFT(A,B)
     ' " genauso ist RM_SN(0) = LEFT(B,C)
     ' " A = LO-HI-NIBBLE von DTC-Code high byte (Dez10-15)impliziert high byte Nibble im Beispiel ist: ...'CA'...
     ' " => A ='C' = 12 dez.
     ' " B = LO-HI-NIBBLE von DTC-Code low byte  (Dez10-15)impliziert low byte Nibble im Beispiel ist: ...'?8E'...
     ' " => B ='8' = 8 dez.  
     ' " C = LO-HI-NIBBLE von Month + Year  (Dez0-9) impliziert high byte Nibble
     ' " => C = '5' = 5 dez.
     ' " D = LO-HI-NIBBLE von Month + Year  (Dez0-9) impliziert low byte Nibble
     ' " => D = '0' = 0 dez.
     ' " E = LO-HI-NIBBLE von Device type  (Dez0-15)impliziert high byte Nibble
     ' " => E = '0' = 0 dez.  
     ' " Z.B.: RM_SN(1)+RM_SN(0) = 0000 1011 1100 1000 = 0BC8 = 3016 dezimal
     '***************************************************************************************
     '*but the information given to me at that time was correct and now there is a real
     '* information available, so simply from "SerialNumberString":
     '*
     '* string: - - - - - - - - - - - - - -  CA  8E           05               00   6D           00          00         0x00
     '*                                                     \general      \device        \subtype                                           \checksum
     '*                                                      info      type
     lbl_ModuleSerialNumber.Text = e.sData.Substring(4, 8)

    ' Only painted while environment live view is on, so a reply still in flight after unchecking
    ' does not overwrite the placeholders.
    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring")
     If chk_EnvironmentLiveView.Checked Then
      Dim X4_ADC_Value, Digitalpower1_2V, Digitalpower2_5V, Digitalpower3_3V As Double

      ' e.sData holds four 4-digit hex words in the order X4 ADC, 3.3 V, 2.5 V, 1.2 V. Each is
      ' read as a signed 16-bit value and scaled by 0.00030517578125, e.g. "2000" is 8192 and
      ' gives 2.5, shown as "2.50V". Values from "8000" upward read as negative, so "FFFF" is -1
      ' and gives a small negative voltage. Data shorter than 16 characters makes Substring throw.
      X4_ADC_Value = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125)
      Digitalpower3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125)
      Digitalpower2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125)
      Digitalpower1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(12, 4), 16) * 0.00030517578125)

      lbl_LEMO_X4_ADC_ActualValue.Text = X4_ADC_Value.ToString("0.00") & "V"
      lbl_ModuleDigitalPowerPos3_3V.Text = Digitalpower3_3V.ToString("0.00") & "V"
      lbl_ModuleDigitalPowerPos2_5V.Text = Digitalpower2_5V.ToString("0.00") & "V"
      lbl_ModuleDigitalPowerPos1_2V.Text = Digitalpower1_2V.ToString("0.00") & "V"
      ' The X4 reading has no limits and always gets the unchanged background; the three rails are
      ' colored by passing each value with its own max and min field.
      lbl_LEMO_X4_ADC_ActualValue.BackColor = mod_Constants.ProjectWideConstants.cColorBackUnchanged
      lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(Digitalpower3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
      lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(Digitalpower2_5V, cdMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)
      lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions.mod_Functions_CheckValueSetColor(Digitalpower1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, mod_Constants.ProjectWideConstants.cColorLightCoral, mod_Constants.ProjectWideConstants.cColorLightGreen)

     End If
    Case mod_Convert.mod_Convert_FSPStringIntoInteger("FSP064_StatusAndDiagnostics")
     ' Gated by the diagnosis check box for the same reason as the supply values.
     If chk_DiagnosisLiveView.Checked Then
      ' The whole response is parsed as one hexadecimal number: up to 16 hex digits fit in the
      ' ULong, and longer or non-hex data makes Convert.ToUInt64 throw.
      Dim lDiagnosis As ULong
      Dim iSignalbit As Integer

      ' " CONVERT STRING INTO ULONG !!
      lDiagnosis = Convert.ToUInt64(e.sData, 16)

      ' Bits 0 to 3 are single-bit states. Bit 0 reads the other way round from the buttons: set
      ' shows LOCAL in coral, while for bits 1 to 3 set shows pressed in green.
      iSignalbit = 0
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) Then
       lbl_Switch_nRemote_Local.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_Switch_nRemote_Local.Text = "Switch LOCAL"
      Else
       lbl_Switch_nRemote_Local.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_Switch_nRemote_Local.Text = "Switch REMOTE"
      End If
      iSignalbit = 1
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) Then
       lbl_StatusButtonRESET.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_StatusButtonRESET.Text = "Button Reset pressed"
      Else
       lbl_StatusButtonRESET.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_StatusButtonRESET.Text = "Button Reset released"
      End If
      iSignalbit = 2
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) Then
       lbl_StatusButtonOFF.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_StatusButtonOFF.Text = "Button Off pressed"
      Else
       lbl_StatusButtonOFF.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_StatusButtonOFF.Text = "Button Off released"
      End If
      iSignalbit = 3
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) Then
       lbl_StatusButtonON.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_StatusButtonON.Text = "Button On pressed"
      Else
       lbl_StatusButtonON.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_StatusButtonON.Text = "Button On released"
      End If

      ' ###### LEDs ### RED => OFF / GREEN => ON ##########################
      iSignalbit = 7
      ' Each LED uses a pair of adjacent bits starting at an odd index. Only the lower bit set
      ' gives green, only the upper bit set gives coral, and both or neither give gray. For
      ' example, bit 7 set with bit 8 clear paints this label green with the REMOTE caption, while
      ' bits 7 and 8 both set fall to the gray branch.
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LED_nREMOTE_LOCAL.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_LED_nREMOTE_LOCAL.Text = "LED REMOTE/Local"
      ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LED_nREMOTE_LOCAL.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_LED_nREMOTE_LOCAL.Text = "LED Remote/LOCAL"
      Else
       lbl_LED_nREMOTE_LOCAL.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
       lbl_LED_nREMOTE_LOCAL.Text = "LED Remote/Local"
      End If
      ' From here the caption is fixed and only the color encodes the pair; the pairs continue at
      ' 9/10, 11/12, 13/14, 15/16, 17/18, 19/20 and 21/22.
      lbl_LEDReset.Text = "LED Reset"
      iSignalbit = 9
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDReset.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
      ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDReset.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
      Else
       lbl_LEDReset.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
      End If
      lbl_LEDOff.Text = "LED Off"
      iSignalbit = 11
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDOff.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
      ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDOff.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
      Else
       lbl_LEDOff.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
      End If
      lbl_LEDOn.Text = "LED On"
      iSignalbit = 13
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDOn.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
      ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDOn.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
      Else
       lbl_LEDOn.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
      End If
      lbl_LEDH6.Text = "LED H6"
      iSignalbit = 15
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDH6.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
      ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDH6.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
      Else
       lbl_LEDH6.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
      End If
      lbl_LEDH5.Text = "LED H5"
      iSignalbit = 17
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDH5.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
      ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDH5.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
      Else
       lbl_LEDH5.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
      End If
      lbl_LEDH4.Text = "LED H4"
      iSignalbit = 19
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDH4.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
      ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDH4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
      Else
       lbl_LEDH4.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
      End If
      lbl_LEDH3.Text = "LED H3"
      iSignalbit = 21
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDH3.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
      ElseIf Not mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) And mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit + 1) Then
       lbl_LEDH3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
      Else
       lbl_LEDH3.BackColor = mod_Constants.ProjectWideConstants.cColorBackGray
      End If

      ' ###### check LEMOs ################################################
      iSignalbit = 26
      ' Bits 26 to 29 each map to one LEMO trigger line, set giving '1' in green; bits 4 to 6 and
      ' 23 to 25 are not examined by this handler.
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) Then
       lbl_LEMOTriggerIn2_X4.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_LEMOTriggerIn2_X4.Text = "LEMO Trigger In 2 (X4) = '1'"
      Else
       lbl_LEMOTriggerIn2_X4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_LEMOTriggerIn2_X4.Text = "LEMO Trigger In 2 (X4) = '0'"
      End If
      iSignalbit = 27
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) Then
       lbl_LEMOTriggerIn1_X3.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_LEMOTriggerIn1_X3.Text = "LEMO Trigger In 1 (X3) = '1'"
      Else
       lbl_LEMOTriggerIn1_X3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_LEMOTriggerIn1_X3.Text = "LEMO Trigger In 1 (X3) = '0'"
      End If
      iSignalbit = 28
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) Then
       lbl_LEMOTriggerOut2_X2.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_LEMOTriggerOut2_X2.Text = "LEMO Trigger Out 2 (X2) = '1'"
      Else
       lbl_LEMOTriggerOut2_X2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_LEMOTriggerOut2_X2.Text = "LEMO Trigger Out 2 (X2) = '0'"
      End If
      iSignalbit = 29
      If mod_Functions_CheckIfSpecificBitIsSet(lDiagnosis, iSignalbit) Then
       lbl_LEMOTriggerOut1_X1.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
       lbl_LEMOTriggerOut1_X1.Text = "LEMO Trigger Out 1 (X1) = '1'"
      Else
       lbl_LEMOTriggerOut1_X1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
       lbl_LEMOTriggerOut1_X1.Text = "LEMO Trigger Out 1 (X1) = '0'"
      End If
     End If
   End Select
  End If
 End Sub

 ''' <summary>
 ''' When any gate fails, the tick queues nothing and the next tick checks again, so requests resume
 ''' on their own once the device is free.
 ''' </summary>
 Private Sub Timer250ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer250ms.Tick
  ' " WHILE ANOTHER CONNECTION IS OPEN DON'T DO ANYTHING AT ALL !!
  If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then

   ' " IF WINDOW HAS FOCUS !!
   ' " TEST / ASSUME WHETHER MODULE IS ACTIVE !!
   If (Me.WindowState <> FormWindowState.Minimized) And (GetActiveWindow() = Me.Handle) And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And 65536) Then

    ' Polling requires the window to be unminimized and to be the active window of this thread. It
    ' also requires iAttributes of the FriendGlobal_strctModuleInfo entry at [iUSINr, iModuleNr]
    ' to have the 65536 bit set, where Convert.ToBoolean turns any nonzero masked value into True.
    ' Only the selected tab is polled, matched by page name.
    Select Case tabctl_TFT.SelectedTab.Name
     Case TabPage_EnvironmentData.Name
      If chk_EnvironmentLiveView.Checked Then
       ' Two reads per tick on the environment tab, supply monitoring first and then the serial
       ' number; their replies arrive separately through EvaluateResponseOfReadFSPxx_Event.
       mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")

       mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_SerialNumber", "")
      Else
      End If
     Case TabPage_Diagnosis.Name
      If chk_DiagnosisLiveView.Checked Then
       ' The diagnosis tab queues one status read per tick, and the environment FSPs are not
       ' requested meanwhile, so that tab's labels keep their last painted values.
       mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP064_StatusAndDiagnostics", "")
      Else

      End If
    End Select
   End If
  End If
 End Sub

End Class
End Namespace
