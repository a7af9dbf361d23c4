' Stand-in for the common part of the interlock list controls of the maker's control library (InterlocklistControl,
' InterlocklistControlVII, InterlocklistControlVII_7_1; not served by any registry): written from how src/ uses them.
' A form stages one interlock in the working properties (piInterlockType, psInterlockName, pbCapturePendingInterlock,
' ...) and adds it to the lists, or sets piInterlockBitIndex, reads an entry into the working properties, changes them
' and copies them back. The lists: the module's interlock list (one entry a bit) and the special function lists from
' which the user picks the bit that drives the main contactor, the PSS, the external and the module controller lock.
Namespace ACU_Controls

    ''' <summary>
    ''' Interlock list with its special function lists, the working properties of one entry, and the view: the list of
    ''' entries, the boxes of the selected entry that the user may change, and the special function selections.
    ''' </summary>
    Public Class InterlocklistControlBase
        Inherits ACUControlBase

#Region "Events"
        ''' <summary>Raised when the user changed an entry (e.g. its TFT name), so that the form updates what shows it.</summary>
        Public Event UpdateInterlockList(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region "Entries"
        ''' <summary>One interlock: its bit number, the settings and the values last reported by the module.</summary>
        Protected Class InterlockEntry
            Public iBitNumber As Integer
            Public iType As Integer
            Public sName As String = ""
            Public sTFTDisplayedName As String = ""
            Public bBitIsInUse As Boolean
            Public bHWDisableJumperAvailable As Boolean
            Public bArmedByHWJumperSetValue As Boolean
            Public bArmedByHWJumperActualValue As Boolean
            Public dFilterRValue As Double
            Public dFilterCValue As Double
            Public dComparatorThresholdSetValue As Double
            Public dComparatorMeasuredActualValue As Double
            Public lComparatorFilterModuleID As Long
            Public bComparatorValuePositive As Boolean
            Public bToTriplineConnectionIsEditable As Boolean
            Public abIsConnectableToTripline(3) As Boolean
            Public abConnectedToTripline(3) As Boolean
            Public bNotPending As Boolean = True
            Public bNotMemorized As Boolean = True
            Public bCapturePending As Boolean
            Public bCaptureMemorized As Boolean
            Public bSupportsConditionalEnable As Boolean
            Public bConditionallyEnabled As Boolean
            Public bSupportsDigitalFilter As Boolean
            Public bDigitalFilterIsEnabled As Boolean
            ''' <summary>The special function lists the entry was added to (in the order of eSpecialList).</summary>
            Public abInSpecialList(ciNumberOfSpecialLists - 1) As Boolean

            Public Function Clone() As InterlockEntry
                Dim oCopy As InterlockEntry = DirectCast(MemberwiseClone(), InterlockEntry)
                oCopy.abIsConnectableToTripline = DirectCast(abIsConnectableToTripline.Clone(), Boolean())
                oCopy.abConnectedToTripline = DirectCast(abConnectedToTripline.Clone(), Boolean())
                oCopy.abInSpecialList = DirectCast(abInSpecialList.Clone(), Boolean())
                Return oCopy
            End Function

            ''' <summary>Copies the settings and values of another entry; bit number and list membership stay.</summary>
            Public Sub CopyFrom(ByVal oSource As InterlockEntry)
                Dim iKeepBitNumber As Integer = iBitNumber
                Dim abKeepInSpecialList() As Boolean = abInSpecialList
                Dim oCopy As InterlockEntry = oSource.Clone()
                iType = oCopy.iType : sName = oCopy.sName : sTFTDisplayedName = oCopy.sTFTDisplayedName
                bBitIsInUse = oCopy.bBitIsInUse : bHWDisableJumperAvailable = oCopy.bHWDisableJumperAvailable
                bArmedByHWJumperSetValue = oCopy.bArmedByHWJumperSetValue : bArmedByHWJumperActualValue = oCopy.bArmedByHWJumperActualValue
                dFilterRValue = oCopy.dFilterRValue : dFilterCValue = oCopy.dFilterCValue
                dComparatorThresholdSetValue = oCopy.dComparatorThresholdSetValue
                dComparatorMeasuredActualValue = oCopy.dComparatorMeasuredActualValue
                lComparatorFilterModuleID = oCopy.lComparatorFilterModuleID : bComparatorValuePositive = oCopy.bComparatorValuePositive
                bToTriplineConnectionIsEditable = oCopy.bToTriplineConnectionIsEditable
                abIsConnectableToTripline = oCopy.abIsConnectableToTripline : abConnectedToTripline = oCopy.abConnectedToTripline
                bNotPending = oCopy.bNotPending : bNotMemorized = oCopy.bNotMemorized
                bCapturePending = oCopy.bCapturePending : bCaptureMemorized = oCopy.bCaptureMemorized
                bSupportsConditionalEnable = oCopy.bSupportsConditionalEnable : bConditionallyEnabled = oCopy.bConditionallyEnabled
                bSupportsDigitalFilter = oCopy.bSupportsDigitalFilter : bDigitalFilterIsEnabled = oCopy.bDigitalFilterIsEnabled
                iBitNumber = iKeepBitNumber
                abInSpecialList = abKeepInSpecialList
            End Sub
        End Class

        Protected Const ciNumberOfSpecialLists As Integer = 4
        Protected Enum eSpecialList
            MainContactor = 0
            PSS = 1
            ExternalControllerLock = 2
            ModuleControllerLock = 3
        End Enum
        Private Shared ReadOnly asSpecialListLabel() As String = {"Main contactor", "PSS", "External controller lock", "Module controller lock"}

        ''' <summary>The module's interlock list; an entry's index is its bit number.</summary>
        Protected ReadOnly lstInterlocks As New List(Of InterlockEntry)
        Private ReadOnly alstSpecial(ciNumberOfSpecialLists - 1) As List(Of InterlockEntry)
        ''' <summary>Bit number wanted for each special function while that entry isn't in its list yet.</summary>
        Private ReadOnly aiWantedSpecialBitNumber() As Integer = {-1, -1, -1, -1}
        ''' <summary>The entry added last, that further adds of the same interlock to other lists share.</summary>
        Private oLastAdded As InterlockEntry
        Private iNextBitNumber As Integer

        ''' <summary>The working properties: the entry the form stages or read last.</summary>
        Protected oStaged As New InterlockEntry
        Private iInterlockBitIndex As Integer
#End Region

#Region "View"
        Private Shared ReadOnly cColorPending As Color = Color.LightCoral
        Private Shared ReadOnly cColorMemorized As Color = Color.Yellow
        Private Shared ReadOnly cColorNotInUse As Color = Color.LightGray
        Protected Const ciMaxTriplines As Integer = 4

        Private ReadOnly pnl_Top As New Panel With {.Dock = DockStyle.Top, .Height = 24}
        Private ReadOnly lbl_NamePreFix As New Label With {.AutoSize = True, .Location = New Point(2, 5)}
        Private ReadOnly chk_LiveView As New CheckBox With {.Text = "Live view", .AutoSize = True}
        Private ReadOnly chk_NewInterlockModel As New CheckBox With {.Text = "New interlock model", .AutoSize = True}
        Private ReadOnly lvw_Interlocks As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True,
                                                              .MultiSelect = False, .HideSelection = False, .GridLines = True}
        Private ReadOnly pnl_Entry As New Panel With {.Dock = DockStyle.Bottom, .Height = 130}
        Private ReadOnly tbo_TFTDisplayedName As New TextBox With {.Location = New Point(110, 4), .Width = 200}
        Private ReadOnly tbo_ThresholdSetValue As New TextBox With {.Location = New Point(430, 4), .Width = 70, .TextAlign = HorizontalAlignment.Right}
        Private ReadOnly chk_CapturePending As New CheckBox With {.Text = "Capture pending", .AutoSize = True, .Location = New Point(4, 30)}
        Private ReadOnly chk_CaptureMemorized As New CheckBox With {.Text = "Capture memorized", .AutoSize = True, .Location = New Point(150, 30)}
        Private ReadOnly chk_ConditionallyEnabled As New CheckBox With {.Text = "Conditionally enabled", .AutoSize = True, .Location = New Point(310, 30)}
        Private ReadOnly chk_ArmedByHWJumper As New CheckBox With {.Text = "Armed by HW jumper", .AutoSize = True, .Location = New Point(4, 54)}
        Protected ReadOnly chk_DigitalFilter As New CheckBox With {.Text = "Digital filter", .AutoSize = True, .Location = New Point(310, 54), .Visible = False}
        Protected ReadOnly chk_ConnectedToTripline(ciMaxTriplines - 1) As CheckBox
        Private ReadOnly cbo_Special(ciNumberOfSpecialLists - 1) As ComboBox
        Private ReadOnly lbl_Special(ciNumberOfSpecialLists - 1) As Label
        Private ReadOnly pnl_Special As New Panel With {.Dock = DockStyle.Right, .Width = 230}

        Private iMaxNumberOfTripLines As Integer = ciMaxTriplines
        Private ReadOnly abTriplineCheckBoxVisible() As Boolean = {True, True, True, True}
        Private bShowingEntry As Boolean
#End Region

        Public Sub New()
            For i As Integer = 0 To ciNumberOfSpecialLists - 1
                alstSpecial(i) = New List(Of InterlockEntry)
            Next
            lbl_ControlName.Visible = False
            BuildView()
        End Sub

#Region "Working properties of one entry"
        ''' <summary>The entry that ReadInterlockDataFromInterlockList(-1) and CopyInterlockIntoInterlockList use.</summary>
        Public Property piInterlockBitIndex As Integer
            Get
                Return iInterlockBitIndex
            End Get
            Set(value As Integer)
                iInterlockBitIndex = value
            End Set
        End Property

        Public Property piInterlockType As Integer
            Get
                Return oStaged.iType
            End Get
            Set(value As Integer)
                oStaged.iType = value
            End Set
        End Property

        Public Property psInterlockName As String
            Get
                Return oStaged.sName
            End Get
            Set(value As String)
                oStaged.sName = If(value, "")
            End Set
        End Property

        Public Property psInterlockTFTDisplayedName As String
            Get
                Return oStaged.sTFTDisplayedName
            End Get
            Set(value As String)
                oStaged.sTFTDisplayedName = If(value, "")
            End Set
        End Property

        Public Property pbInterlockBitIsInUse As Boolean
            Get
                Return oStaged.bBitIsInUse
            End Get
            Set(value As Boolean)
                oStaged.bBitIsInUse = value
            End Set
        End Property

        Public Property pbHWDisableJumperAvailable As Boolean
            Get
                Return oStaged.bHWDisableJumperAvailable
            End Get
            Set(value As Boolean)
                oStaged.bHWDisableJumperAvailable = value
            End Set
        End Property

        Public Property pbInterlockArmedByHWJumperSetValue As Boolean
            Get
                Return oStaged.bArmedByHWJumperSetValue
            End Get
            Set(value As Boolean)
                oStaged.bArmedByHWJumperSetValue = value
            End Set
        End Property

        Public Property pbInterlockArmedByHWJumperActualValue As Boolean
            Get
                Return oStaged.bArmedByHWJumperActualValue
            End Get
            Set(value As Boolean)
                oStaged.bArmedByHWJumperActualValue = value
            End Set
        End Property

        Public Property pdInterlockFilterRValue As Double
            Get
                Return oStaged.dFilterRValue
            End Get
            Set(value As Double)
                oStaged.dFilterRValue = value
            End Set
        End Property

        Public Property pdInterlockFilterCValue As Double
            Get
                Return oStaged.dFilterCValue
            End Get
            Set(value As Double)
                oStaged.dFilterCValue = value
            End Set
        End Property

        Public Property pdInterlockComparatorThresholdSetValue As Double
            Get
                Return oStaged.dComparatorThresholdSetValue
            End Get
            Set(value As Double)
                oStaged.dComparatorThresholdSetValue = value
            End Set
        End Property

        Public Property pdInterlockComparatorMeasuredActualValue As Double
            Get
                Return oStaged.dComparatorMeasuredActualValue
            End Get
            Set(value As Double)
                oStaged.dComparatorMeasuredActualValue = value
            End Set
        End Property

        Public Property plInterlockComparatorFilterModuleID As Long
            Get
                Return oStaged.lComparatorFilterModuleID
            End Get
            Set(value As Long)
                oStaged.lComparatorFilterModuleID = value
            End Set
        End Property

        Public Property pbInterlockComparatorValuePositive As Boolean
            Get
                Return oStaged.bComparatorValuePositive
            End Get
            Set(value As Boolean)
                oStaged.bComparatorValuePositive = value
            End Set
        End Property

        Public Property pbInterlockToTriplineConnectionIsEditable As Boolean
            Get
                Return oStaged.bToTriplineConnectionIsEditable
            End Get
            Set(value As Boolean)
                oStaged.bToTriplineConnectionIsEditable = value
            End Set
        End Property

        Public Property pbInterlockIsConnectableToTripline1 As Boolean
            Get
                Return oStaged.abIsConnectableToTripline(0)
            End Get
            Set(value As Boolean)
                oStaged.abIsConnectableToTripline(0) = value
            End Set
        End Property

        Public Property pbInterlockIsConnectableToTripline2 As Boolean
            Get
                Return oStaged.abIsConnectableToTripline(1)
            End Get
            Set(value As Boolean)
                oStaged.abIsConnectableToTripline(1) = value
            End Set
        End Property

        Public Property pbInterlockIsConnectableToTripline3 As Boolean
            Get
                Return oStaged.abIsConnectableToTripline(2)
            End Get
            Set(value As Boolean)
                oStaged.abIsConnectableToTripline(2) = value
            End Set
        End Property

        Public Property pbInterlockIsConnectableToTripline4 As Boolean
            Get
                Return oStaged.abIsConnectableToTripline(3)
            End Get
            Set(value As Boolean)
                oStaged.abIsConnectableToTripline(3) = value
            End Set
        End Property

        Public Property pbInterlockConnectedToTripline1 As Boolean
            Get
                Return oStaged.abConnectedToTripline(0)
            End Get
            Set(value As Boolean)
                oStaged.abConnectedToTripline(0) = value
            End Set
        End Property

        Public Property pbInterlockConnectedToTripline2 As Boolean
            Get
                Return oStaged.abConnectedToTripline(1)
            End Get
            Set(value As Boolean)
                oStaged.abConnectedToTripline(1) = value
            End Set
        End Property

        Public Property pbInterlockConnectedToTripline3 As Boolean
            Get
                Return oStaged.abConnectedToTripline(2)
            End Get
            Set(value As Boolean)
                oStaged.abConnectedToTripline(2) = value
            End Set
        End Property

        Public Property pbInterlockConnectedToTripline4 As Boolean
            Get
                Return oStaged.abConnectedToTripline(3)
            End Get
            Set(value As Boolean)
                oStaged.abConnectedToTripline(3) = value
            End Set
        End Property

        ''' <summary>False while the module reports the interlock as pending.</summary>
        Public Property pbInterlockNotPending As Boolean
            Get
                Return oStaged.bNotPending
            End Get
            Set(value As Boolean)
                oStaged.bNotPending = value
            End Set
        End Property

        ''' <summary>False while the module reports the interlock as memorized.</summary>
        Public Property pbInterlockNotMemorized As Boolean
            Get
                Return oStaged.bNotMemorized
            End Get
            Set(value As Boolean)
                oStaged.bNotMemorized = value
            End Set
        End Property

        Public Property pbCapturePendingInterlock As Boolean
            Get
                Return oStaged.bCapturePending
            End Get
            Set(value As Boolean)
                oStaged.bCapturePending = value
            End Set
        End Property

        Public Property pbCaptureMemorizedInterlock As Boolean
            Get
                Return oStaged.bCaptureMemorized
            End Get
            Set(value As Boolean)
                oStaged.bCaptureMemorized = value
            End Set
        End Property

        Public Property pbInterlockSupportsConditonalEnable As Boolean
            Get
                Return oStaged.bSupportsConditionalEnable
            End Get
            Set(value As Boolean)
                oStaged.bSupportsConditionalEnable = value
            End Set
        End Property

        Public Property pbInterlockConditionallyEnabled As Boolean
            Get
                Return oStaged.bConditionallyEnabled
            End Get
            Set(value As Boolean)
                oStaged.bConditionallyEnabled = value
            End Set
        End Property
#End Region

#Region "Properties of the whole list"
        ''' <summary>Number of entries of the interlock list; setting a smaller number drops the entries above it.</summary>
        Public Property piNumberOfInterlockListEntries As Integer
            Get
                Return lstInterlocks.Count
            End Get
            Set(value As Integer)
                Dim iKeep As Integer = Math.Max(value, 0)
                If iKeep >= lstInterlocks.Count Then Return
                For Each oEntry As InterlockEntry In lstInterlocks.GetRange(iKeep, lstInterlocks.Count - iKeep)
                    For iList As Integer = 0 To ciNumberOfSpecialLists - 1
                        alstSpecial(iList).Remove(oEntry)
                    Next
                Next
                lstInterlocks.RemoveRange(iKeep, lstInterlocks.Count - iKeep)
                DrawInterlockListNew()
            End Set
        End Property

        ''' <summary>Shown above the list: the module's name and position.</summary>
        Public Property psInterlockNamePreFix As String
            Get
                Return lbl_NamePreFix.Text
            End Get
            Set(value As String)
                lbl_NamePreFix.Text = value
                LayoutTop()
            End Set
        End Property

        ''' <summary>How many trip lines the module has: so many trip line boxes show.</summary>
        Public Property piMaxNumberOfTripLines As Integer
            Get
                Return iMaxNumberOfTripLines
            End Get
            Set(value As Integer)
                iMaxNumberOfTripLines = Math.Min(Math.Max(value, 0), ciMaxTriplines)
                ShowTriplineBoxes()
            End Set
        End Property

        Public Property pbchk_LiveView_Checked As Boolean
            Get
                Return chk_LiveView.Checked
            End Get
            Set(value As Boolean)
                chk_LiveView.Checked = value
            End Set
        End Property

        Public Property pbchk_NewInterlockModel_Checked As Boolean
            Get
                Return chk_NewInterlockModel.Checked
            End Get
            Set(value As Boolean)
                chk_NewInterlockModel.Checked = value
            End Set
        End Property

        Public Property pbchk_NewInterlockModel_Visible As Boolean
            Get
                Return chk_NewInterlockModel.Visible
            End Get
            Set(value As Boolean)
                chk_NewInterlockModel.Visible = value
            End Set
        End Property

        Public Property pbcbo_MainContactorInterlockBit_Visible As Boolean
            Get
                Return SpecialVisible(eSpecialList.MainContactor)
            End Get
            Set(value As Boolean)
                SpecialVisible(eSpecialList.MainContactor) = value
            End Set
        End Property

        Public Property pbcbo_PSSInterlockBit_Visible As Boolean
            Get
                Return SpecialVisible(eSpecialList.PSS)
            End Get
            Set(value As Boolean)
                SpecialVisible(eSpecialList.PSS) = value
            End Set
        End Property

        Public Property pbcbo_ExternalControllerLockInterlockBit_Visible As Boolean
            Get
                Return SpecialVisible(eSpecialList.ExternalControllerLock)
            End Get
            Set(value As Boolean)
                SpecialVisible(eSpecialList.ExternalControllerLock) = value
            End Set
        End Property

        Public Property pbcbo_ModuleControllerLockInterlockBit_Visible As Boolean
            Get
                Return SpecialVisible(eSpecialList.ModuleControllerLock)
            End Get
            Set(value As Boolean)
                SpecialVisible(eSpecialList.ModuleControllerLock) = value
            End Set
        End Property

        ''' <summary>Bit number of the interlock selected for the main contactor; -1 for none.</summary>
        Public Property piInterlockBitNumberForMainContactor As Integer
            Get
                Return SpecialBitNumber(eSpecialList.MainContactor)
            End Get
            Set(value As Integer)
                SpecialBitNumber(eSpecialList.MainContactor) = value
            End Set
        End Property

        Public Property piInterlockBitNumberForPSS As Integer
            Get
                Return SpecialBitNumber(eSpecialList.PSS)
            End Get
            Set(value As Integer)
                SpecialBitNumber(eSpecialList.PSS) = value
            End Set
        End Property

        Public Property piInterlockBitNumberForExternalControllerLock As Integer
            Get
                Return SpecialBitNumber(eSpecialList.ExternalControllerLock)
            End Get
            Set(value As Integer)
                SpecialBitNumber(eSpecialList.ExternalControllerLock) = value
            End Set
        End Property

        Public Property piInterlockBitNumberForModuleControllerLock As Integer
            Get
                Return SpecialBitNumber(eSpecialList.ModuleControllerLock)
            End Get
            Set(value As Integer)
                SpecialBitNumber(eSpecialList.ModuleControllerLock) = value
            End Set
        End Property
#End Region

#Region "Adding, reading and writing entries"
        ''' <summary>Adds the staged interlock as the next bit of the interlock list and to every special function list.</summary>
        Public Sub AddNewInterlockToAllLists()
            Dim oEntry As InterlockEntry = AddStagedToInterlockList()
            For iList As Integer = 0 To ciNumberOfSpecialLists - 1
                AddToSpecialList(oEntry, CType(iList, eSpecialList))
            Next
        End Sub

        ''' <summary>Adds the staged interlock as the next bit of the interlock list only.</summary>
        Public Sub AddNewInterlockToInterlockList()
            AddStagedToInterlockList()
        End Sub

        Public Sub AddNewInterlockToMainContactorInterlockList()
            AddStagedToSpecialList(eSpecialList.MainContactor)
        End Sub

        Public Sub AddNewInterlockToPSSList()
            AddStagedToSpecialList(eSpecialList.PSS)
        End Sub

        Public Sub AddNewInterlockToExternalControllerLockList()
            AddStagedToSpecialList(eSpecialList.ExternalControllerLock)
        End Sub

        ''' <summary>Empties the interlock list and the special function lists.</summary>
        Public Sub ClearAllLists()
            lstInterlocks.Clear()
            For iList As Integer = 0 To ciNumberOfSpecialLists - 1
                alstSpecial(iList).Clear()
            Next
            oLastAdded = Nothing
            iNextBitNumber = 0
            DrawInterlockListNew()
        End Sub

        ''' <summary>
        ''' Loads an entry into the working properties: the given bit, or with -1 the bit of piInterlockBitIndex. A bit
        ''' the list doesn't hold reads as an interlock not in use.
        ''' </summary>
        Public Sub ReadInterlockDataFromInterlockList(Optional ByVal iInterlockBit As Integer = -1)
            If iInterlockBit >= 0 Then iInterlockBitIndex = iInterlockBit
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBitIndex)
            oStaged = If(oEntry Is Nothing, New InterlockEntry With {.iBitNumber = iInterlockBitIndex}, oEntry.Clone())
        End Sub

        ''' <summary>Writes the working properties into the entry of piInterlockBitIndex.</summary>
        Public Sub CopyInterlockIntoInterlockList()
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBitIndex)
            If oEntry Is Nothing Then Return
            oEntry.CopyFrom(oStaged)
            UpdateSpecialItemTexts()
        End Sub

        ''' <summary>Writes the staged values reported by the module (pending, memorized, HW jumper, measured value).</summary>
        Public Sub CopyInterlockActualValuesIntoInterlockList()
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBitIndex)
            If oEntry Is Nothing Then Return
            oEntry.bNotPending = oStaged.bNotPending
            oEntry.bNotMemorized = oStaged.bNotMemorized
            oEntry.bArmedByHWJumperActualValue = oStaged.bArmedByHWJumperActualValue
            oEntry.dComparatorMeasuredActualValue = oStaged.dComparatorMeasuredActualValue
        End Sub

        ''' <summary>
        ''' Puts the staged entry (bit piInterlockBitIndex) back into the special function lists it was added to while
        ''' it is in use, and takes it out of them while it isn't.
        ''' </summary>
        Public Sub AddOrRemoveFromSpecialFunctionLists()
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBitIndex)
            If oEntry Is Nothing Then Return
            For iList As Integer = 0 To ciNumberOfSpecialLists - 1
                If oEntry.abInSpecialList(iList) Then
                    Dim lst As List(Of InterlockEntry) = alstSpecial(iList)
                    Dim iSelectedBit As Integer = SpecialBitNumber(CType(iList, eSpecialList))
                    If oStaged.bBitIsInUse AndAlso Not lst.Contains(oEntry) Then
                        Dim iPos As Integer = lst.FindIndex(Function(o) o.iBitNumber > oEntry.iBitNumber)
                        lst.Insert(If(iPos < 0, lst.Count, iPos), oEntry)
                    ElseIf Not oStaged.bBitIsInUse Then
                        lst.Remove(oEntry)
                    End If
                    FillSpecialComboBox(CType(iList, eSpecialList))
                    SelectSpecialBit(CType(iList, eSpecialList), iSelectedBit)
                End If
            Next
        End Sub

        Public Function f_WriteComparatorActualValuesIntoInterlockList(ByVal iInterlockBit As Integer, ByVal dMeasuredActualValue As Double) As Boolean
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBit)
            If oEntry Is Nothing Then Return False
            oEntry.dComparatorMeasuredActualValue = dMeasuredActualValue
            Return True
        End Function

        Public Function f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(ByVal iInterlockBit As Integer, ByVal bArmedByHWJumperActualValue As Boolean) As Boolean
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBit)
            If oEntry Is Nothing Then Return False
            oEntry.bArmedByHWJumperActualValue = bArmedByHWJumperActualValue
            Return True
        End Function

        Public Function f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(ByVal iInterlockBit As Integer, ByVal bNotPending As Boolean, ByVal bNotMemorized As Boolean) As Boolean
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBit)
            If oEntry Is Nothing Then Return False
            oEntry.bNotPending = bNotPending
            oEntry.bNotMemorized = bNotMemorized
            Return True
        End Function

        ''' <summary>False means pending; a bit the list doesn't hold isn't pending.</summary>
        Public Function f_bReadInterlockNotPendingFromInterlockList(ByVal iInterlockBit As Integer) As Boolean
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBit)
            Return oEntry Is Nothing OrElse oEntry.bNotPending
        End Function

        ''' <summary>False means memorized; a bit the list doesn't hold isn't memorized.</summary>
        Public Function f_bReadInterlockNotMemorizedFromInterlockList(ByVal iInterlockBit As Integer) As Boolean
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBit)
            Return oEntry Is Nothing OrElse oEntry.bNotMemorized
        End Function

        Public Function f_dReadInterlockComparatorThresholdSetValueFromInterlockList(ByVal iInterlockBit As Integer) As Double
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBit)
            Return If(oEntry Is Nothing, 0, oEntry.dComparatorThresholdSetValue)
        End Function

        Public Function f_sReadInterlockTFTDisplayNameFromInterlockList(ByVal iInterlockBit As Integer) As String
            Dim oEntry As InterlockEntry = EntryAt(iInterlockBit)
            Return If(oEntry Is Nothing, "", oEntry.sTFTDisplayedName)
        End Function

        Protected Sub AddStagedToModuleControllerLockList()
            AddStagedToSpecialList(eSpecialList.ModuleControllerLock)
        End Sub

        Protected Function EntryAt(ByVal iInterlockBit As Integer) As InterlockEntry
            If iInterlockBit < 0 OrElse iInterlockBit >= lstInterlocks.Count Then Return Nothing
            Return lstInterlocks(iInterlockBit)
        End Function

        Private Function AddStagedToInterlockList() As InterlockEntry
            Dim oEntry As InterlockEntry = oStaged.Clone()
            oEntry.iBitNumber = lstInterlocks.Count
            Array.Clear(oEntry.abInSpecialList, 0, ciNumberOfSpecialLists)
            lstInterlocks.Add(oEntry)
            iNextBitNumber = Math.Max(iNextBitNumber, oEntry.iBitNumber + 1)
            oLastAdded = oEntry
            Return oEntry
        End Function

        ''' <summary>
        ''' Adds the staged interlock to one special function list. The interlock added last is taken again when this
        ''' list doesn't hold it yet and the staged name is still its name (one interlock offered in several lists);
        ''' otherwise the staged interlock gets the next bit number after all bits so far.
        ''' </summary>
        Private Sub AddStagedToSpecialList(ByVal eList As eSpecialList)
            Dim oEntry As InterlockEntry = oLastAdded
            If oEntry Is Nothing OrElse alstSpecial(eList).Contains(oEntry) OrElse oEntry.sName <> oStaged.sName Then
                oEntry = oStaged.Clone()
                oEntry.iBitNumber = Math.Max(lstInterlocks.Count, iNextBitNumber)
                Array.Clear(oEntry.abInSpecialList, 0, ciNumberOfSpecialLists)
                iNextBitNumber = oEntry.iBitNumber + 1
                oLastAdded = oEntry
            End If
            AddToSpecialList(oEntry, eList)
        End Sub

        Private Sub AddToSpecialList(ByVal oEntry As InterlockEntry, ByVal eList As eSpecialList)
            oEntry.abInSpecialList(eList) = True
            alstSpecial(eList).Add(oEntry)
            cbo_Special(eList).Items.Add(SpecialItemText(oEntry))
            If SpecialBitNumber(eList) < 0 AndAlso aiWantedSpecialBitNumber(eList) = oEntry.iBitNumber Then
                SelectSpecialBit(eList, oEntry.iBitNumber)
            End If
        End Sub
#End Region

#Region "Drawing"
        ''' <summary>Builds the view of the list anew from the entries.</summary>
        Public Sub DrawInterlockListNew()
            lvw_Interlocks.BeginUpdate()
            lvw_Interlocks.Items.Clear()
            For Each oEntry As InterlockEntry In lstInterlocks
                Dim lvi As New ListViewItem(oEntry.iBitNumber.ToString)
                For iColumn As Integer = 1 To lvw_Interlocks.Columns.Count - 1
                    lvi.SubItems.Add("")
                Next
                lvw_Interlocks.Items.Add(lvi)
                ShowRow(lvw_Interlocks.Items.Count - 1)
            Next
            lvw_Interlocks.EndUpdate()
            For iList As Integer = 0 To ciNumberOfSpecialLists - 1
                Dim iSelectedBit As Integer = SpecialBitNumber(CType(iList, eSpecialList))
                FillSpecialComboBox(CType(iList, eSpecialList))
                SelectSpecialBit(CType(iList, eSpecialList), iSelectedBit)
            Next
            ShowSelectedEntry()
        End Sub

        ''' <summary>Writes the entries' current values into the view (pending and memorized states, names, values).</summary>
        Public Sub RefreshInterlockList()
            If lvw_Interlocks.Items.Count <> lstInterlocks.Count Then
                DrawInterlockListNew()
                Return
            End If
            lvw_Interlocks.BeginUpdate()
            For iRow As Integer = 0 To lstInterlocks.Count - 1
                ShowRow(iRow)
            Next
            lvw_Interlocks.EndUpdate()
        End Sub

        ''' <summary>Shows one entry's values again in its row and, when it is the selected one, in the entry's boxes.</summary>
        Protected Sub RefreshEntryView(ByVal iInterlockBit As Integer)
            If iInterlockBit < 0 OrElse iInterlockBit >= lvw_Interlocks.Items.Count Then Return
            ShowRow(iInterlockBit)
            If SelectedRow() = iInterlockBit Then ShowSelectedEntry()
        End Sub

        Private Sub ShowRow(ByVal iRow As Integer)
            Dim oEntry As InterlockEntry = lstInterlocks(iRow)
            Dim lvi As ListViewItem = lvw_Interlocks.Items(iRow)
            Dim sTriplines As String = ""
            For iLine As Integer = 0 To iMaxNumberOfTripLines - 1
                If oEntry.abConnectedToTripline(iLine) Then sTriplines &= (iLine + 1).ToString & " "
            Next
            Dim asText() As String = {oEntry.iBitNumber.ToString, oEntry.sName, oEntry.sTFTDisplayedName, oEntry.iType.ToString,
                                      YesNo(oEntry.bBitIsInUse), YesNo(Not oEntry.bNotPending), YesNo(Not oEntry.bNotMemorized),
                                      YesNo(oEntry.bCapturePending), YesNo(oEntry.bCaptureMemorized), YesNo(oEntry.bConditionallyEnabled),
                                      If(oEntry.bHWDisableJumperAvailable, YesNo(oEntry.bArmedByHWJumperSetValue) & "/" & YesNo(oEntry.bArmedByHWJumperActualValue), ""),
                                      sTriplines.Trim, oEntry.dComparatorThresholdSetValue.ToString("0.00"),
                                      oEntry.dComparatorMeasuredActualValue.ToString("0.00")}
            For iColumn As Integer = 0 To asText.Length - 1
                lvi.SubItems(iColumn).Text = asText(iColumn)
            Next
            If Not oEntry.bBitIsInUse Then
                lvi.BackColor = cColorNotInUse
            ElseIf Not oEntry.bNotPending Then
                lvi.BackColor = cColorPending
            ElseIf Not oEntry.bNotMemorized Then
                lvi.BackColor = cColorMemorized
            Else
                lvi.BackColor = SystemColors.Window
            End If
        End Sub

        Private Shared Function YesNo(ByVal bValue As Boolean) As String
            Return If(bValue, "x", "")
        End Function
#End Region

#Region "Special function lists"
        Private Property SpecialVisible(ByVal eList As eSpecialList) As Boolean
            Get
                Return cbo_Special(eList).Visible
            End Get
            Set(value As Boolean)
                cbo_Special(eList).Visible = value
                lbl_Special(eList).Visible = value
            End Set
        End Property

        ''' <summary>Bit number of the selected entry of a special function list; -1 when none is selected.</summary>
        Private Property SpecialBitNumber(ByVal eList As eSpecialList) As Integer
            Get
                Dim iIndex As Integer = cbo_Special(eList).SelectedIndex - 1
                If iIndex < 0 OrElse iIndex >= alstSpecial(eList).Count Then Return -1
                Return alstSpecial(eList)(iIndex).iBitNumber
            End Get
            Set(value As Integer)
                aiWantedSpecialBitNumber(eList) = value
                SelectSpecialBit(eList, value)
            End Set
        End Property

        Private Sub SelectSpecialBit(ByVal eList As eSpecialList, ByVal iBitNumber As Integer)
            Dim iIndex As Integer = alstSpecial(eList).FindIndex(Function(o) o.iBitNumber = iBitNumber)
            bShowingEntry = True
            cbo_Special(eList).SelectedIndex = If(iIndex < 0, 0, iIndex + 1)
            bShowingEntry = False
        End Sub

        Private Sub FillSpecialComboBox(ByVal eList As eSpecialList)
            bShowingEntry = True
            cbo_Special(eList).Items.Clear()
            cbo_Special(eList).Items.Add("-")
            For Each oEntry As InterlockEntry In alstSpecial(eList)
                cbo_Special(eList).Items.Add(SpecialItemText(oEntry))
            Next
            bShowingEntry = False
        End Sub

        Private Sub UpdateSpecialItemTexts()
            For iList As Integer = 0 To ciNumberOfSpecialLists - 1
                For iIndex As Integer = 0 To alstSpecial(iList).Count - 1
                    Dim sText As String = SpecialItemText(alstSpecial(iList)(iIndex))
                    If CStr(cbo_Special(iList).Items(iIndex + 1)) <> sText Then cbo_Special(iList).Items(iIndex + 1) = sText
                Next
            Next
        End Sub

        Private Shared Function SpecialItemText(ByVal oEntry As InterlockEntry) As String
            Return oEntry.iBitNumber.ToString("00") & " " & oEntry.sName
        End Function
#End Region

#Region "The selected entry's boxes"
        Private Function SelectedRow() As Integer
            If lvw_Interlocks.SelectedIndices.Count = 0 Then Return -1
            Return lvw_Interlocks.SelectedIndices(0)
        End Function

        ''' <summary>Shows the selected entry in the boxes the user may change.</summary>
        Private Sub ShowSelectedEntry()
            Dim oEntry As InterlockEntry = EntryAt(SelectedRow())
            bShowingEntry = True
            pnl_Entry.Enabled = oEntry IsNot Nothing
            If oEntry Is Nothing Then oEntry = New InterlockEntry
            tbo_TFTDisplayedName.Text = oEntry.sTFTDisplayedName
            tbo_ThresholdSetValue.Text = oEntry.dComparatorThresholdSetValue.ToString("0.00")
            chk_CapturePending.Checked = oEntry.bCapturePending
            chk_CaptureMemorized.Checked = oEntry.bCaptureMemorized
            chk_ConditionallyEnabled.Checked = oEntry.bConditionallyEnabled
            chk_ConditionallyEnabled.Enabled = oEntry.bSupportsConditionalEnable
            chk_ArmedByHWJumper.Checked = oEntry.bArmedByHWJumperSetValue
            chk_ArmedByHWJumper.Enabled = oEntry.bHWDisableJumperAvailable
            chk_DigitalFilter.Checked = oEntry.bDigitalFilterIsEnabled
            chk_DigitalFilter.Enabled = oEntry.bSupportsDigitalFilter
            For iLine As Integer = 0 To ciMaxTriplines - 1
                chk_ConnectedToTripline(iLine).Checked = oEntry.abConnectedToTripline(iLine)
                chk_ConnectedToTripline(iLine).Enabled = oEntry.bToTriplineConnectionIsEditable AndAlso oEntry.abIsConnectableToTripline(iLine)
            Next
            bShowingEntry = False
        End Sub

        ''' <summary>Takes what the user changed in the boxes into the selected entry.</summary>
        Private Sub EntryBox_Changed(sender As Object, e As EventArgs)
            If bShowingEntry Then Return
            Dim iRow As Integer = SelectedRow()
            Dim oEntry As InterlockEntry = EntryAt(iRow)
            If oEntry Is Nothing Then Return
            Dim sBefore As String = UserSettingsOf(oEntry)
            oEntry.sTFTDisplayedName = tbo_TFTDisplayedName.Text
            Dim dThreshold As Double
            If Double.TryParse(tbo_ThresholdSetValue.Text.Replace(",", "."), Globalization.NumberStyles.Float,
                               Globalization.CultureInfo.InvariantCulture, dThreshold) Then
                oEntry.dComparatorThresholdSetValue = dThreshold
            End If
            oEntry.bCapturePending = chk_CapturePending.Checked
            oEntry.bCaptureMemorized = chk_CaptureMemorized.Checked
            oEntry.bConditionallyEnabled = chk_ConditionallyEnabled.Checked
            oEntry.bArmedByHWJumperSetValue = chk_ArmedByHWJumper.Checked
            oEntry.bDigitalFilterIsEnabled = chk_DigitalFilter.Checked
            For iLine As Integer = 0 To ciMaxTriplines - 1
                oEntry.abConnectedToTripline(iLine) = chk_ConnectedToTripline(iLine).Checked
            Next
            If UserSettingsOf(oEntry) = sBefore Then Return
            ShowRow(iRow)
            OnUserChangedControlSettings()
            RaiseEvent UpdateInterlockList(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The settings of an entry that the user may change, as one text to compare.</summary>
        Private Shared Function UserSettingsOf(ByVal oEntry As InterlockEntry) As String
            Return String.Join("|", oEntry.sTFTDisplayedName, oEntry.dComparatorThresholdSetValue, oEntry.bCapturePending,
                               oEntry.bCaptureMemorized, oEntry.bConditionallyEnabled, oEntry.bArmedByHWJumperSetValue,
                               oEntry.bDigitalFilterIsEnabled, String.Join(",", oEntry.abConnectedToTripline))
        End Function

        Private Sub SpecialComboBox_SelectionChangeCommitted(sender As Object, e As EventArgs)
            Dim iList As Integer = Array.IndexOf(cbo_Special, sender)
            aiWantedSpecialBitNumber(iList) = SpecialBitNumber(CType(iList, eSpecialList))
            OnUserChangedControlSettings()
        End Sub

        ''' <summary>Shows or hides one trip line box (within the module's number of trip lines).</summary>
        Protected Sub SetTriplineCheckBoxVisible(ByVal iLine As Integer, ByVal bVisible As Boolean)
            abTriplineCheckBoxVisible(iLine) = bVisible
            ShowTriplineBoxes()
        End Sub

        Protected Function GetTriplineCheckBoxVisible(ByVal iLine As Integer) As Boolean
            Return abTriplineCheckBoxVisible(iLine)
        End Function

        Private Sub ShowTriplineBoxes()
            For iLine As Integer = 0 To ciMaxTriplines - 1
                chk_ConnectedToTripline(iLine).Visible = iLine < iMaxNumberOfTripLines AndAlso abTriplineCheckBoxVisible(iLine)
            Next
        End Sub
#End Region

#Region "Building the view"
        Private Sub BuildView()
            For Each sColumn As String In New String() {"Bit", "Name", "TFT name", "Type", "In use", "Pending", "Memorized",
                                                        "Capt. pend.", "Capt. mem.", "Cond. en.", "HW jumper set/act.",
                                                        "Trip lines", "Threshold", "Actual"}
                lvw_Interlocks.Columns.Add(sColumn, If(sColumn = "Name" OrElse sColumn = "TFT name", 130, 55))
            Next
            AddHandler lvw_Interlocks.SelectedIndexChanged, Sub() ShowSelectedEntry()

            pnl_Entry.Controls.Add(New Label With {.Text = "TFT displayed name", .AutoSize = True, .Location = New Point(4, 7)})
            pnl_Entry.Controls.Add(New Label With {.Text = "Threshold [V]", .AutoSize = True, .Location = New Point(340, 7)})
            For Each ctrl As Control In New Control() {tbo_TFTDisplayedName, tbo_ThresholdSetValue, chk_CapturePending, chk_CaptureMemorized,
                                                        chk_ConditionallyEnabled, chk_ArmedByHWJumper, chk_DigitalFilter}
                pnl_Entry.Controls.Add(ctrl)
            Next
            For iLine As Integer = 0 To ciMaxTriplines - 1
                chk_ConnectedToTripline(iLine) = New CheckBox With {.Text = "Trip line " & (iLine + 1).ToString, .AutoSize = True,
                                                                    .Location = New Point(4 + iLine * 100, 80)}
                pnl_Entry.Controls.Add(chk_ConnectedToTripline(iLine))
                AddHandler chk_ConnectedToTripline(iLine).CheckedChanged, AddressOf EntryBox_Changed
            Next
            AddHandler tbo_TFTDisplayedName.TextChanged, AddressOf EntryBox_Changed
            AddHandler tbo_ThresholdSetValue.Validated, AddressOf EntryBox_Changed
            For Each chk As CheckBox In New CheckBox() {chk_CapturePending, chk_CaptureMemorized, chk_ConditionallyEnabled,
                                                        chk_ArmedByHWJumper, chk_DigitalFilter}
                AddHandler chk.CheckedChanged, AddressOf EntryBox_Changed
            Next

            For iList As Integer = 0 To ciNumberOfSpecialLists - 1
                lbl_Special(iList) = New Label With {.Text = asSpecialListLabel(iList), .AutoSize = True, .Location = New Point(4, 4 + iList * 46)}
                cbo_Special(iList) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(4, 20 + iList * 46), .Width = 220}
                cbo_Special(iList).Items.Add("-")
                cbo_Special(iList).SelectedIndex = 0
                AddHandler cbo_Special(iList).SelectionChangeCommitted, AddressOf SpecialComboBox_SelectionChangeCommitted
                pnl_Special.Controls.Add(lbl_Special(iList))
                pnl_Special.Controls.Add(cbo_Special(iList))
            Next

            pnl_Top.Controls.Add(lbl_NamePreFix)
            pnl_Top.Controls.Add(chk_LiveView)
            pnl_Top.Controls.Add(chk_NewInterlockModel)
            AddHandler chk_NewInterlockModel.Click, Sub() OnUserChangedControlSettings()
            LayoutTop()

            Controls.Add(lvw_Interlocks)
            Controls.Add(pnl_Special)
            Controls.Add(pnl_Entry)
            Controls.Add(pnl_Top)
            ShowSelectedEntry()
        End Sub

        Private Sub LayoutTop()
            chk_LiveView.Location = New Point(Math.Max(lbl_NamePreFix.PreferredWidth + 20, 200), 3)
            chk_NewInterlockModel.Location = New Point(chk_LiveView.Right + 20, 3)
        End Sub
#End Region

    End Class

End Namespace
