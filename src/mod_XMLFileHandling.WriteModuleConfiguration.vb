Option Explicit On
Option Strict On
Option Infer Off

Imports System.Xml
Imports ACU_Controls
Imports ShowMessage

Namespace Power_Config_Advanced
Partial Module mod_XMLFileHandling
#Region " L2-Functions "


    ''' <summary>
    ''' Writes one module as a single element into the writer the caller supplies: first its
    ''' identity data, then every saveable control on every tab page of its form. Besides writing,
    ''' it reorders the controls on SPI hub channel pages, marks saved fields as unchanged, sets the
    ''' interlock lists' bit index, and may show a message box. The caller starts and ends the
    ''' document.
    ''' </summary>
    Private Sub mod_XMLHandling_ParseAndWriteModuleConfigurationIntoXMLFile(ByVal XML_Writer As XmlTextWriter,
                                                                            ByVal _iUSINr As Integer,
                                                                            ByVal _iModuleNr As Integer)

        ' The form comes from mod_Functions_FormSelect for this pair of numbers and is used only
        ' for the tab walk further down. The element-name expression below calls FormSelect a
        ' second time instead of reading this variable. Both calls must return the same form, or
        ' the element name and the saved controls will describe different modules.
        Dim myDevice As System.Windows.Forms.Form
        ' Holds the current top-level TabControl once the type test below has passed. The tab
        ' pages themselves are enumerated through Ctrl.Controls. For a TabControl, that collection
        ' holds its TabPage children in tab order, so the TabPage elements in the file follow the
        ' order of the tabs.
        Dim tabctl As System.Windows.Forms.TabControl
        ' All three interlock-list cases share this variable. Each case overwrites it from its own
        ' control's entry count before testing it, so no count carries over from one control to
        ' the next, even though the variable lives for the whole module.
        Dim _iNumberOfInterlockListEntries As Integer

        'Get the selected module
        myDevice = mod_Functions_FormSelect(_iUSINr, _iModuleNr)


        ' The module element name joins the form's full type name (GetType.ToString includes the
        ' namespace), the type number, and the two numbers formatted with "00". USI 3 and module 7
        ' give "..._USINo03_ModuleNo07". "00" only pads, so 100 stays "100". Renaming or moving
        ' the form class changes this element name.
        With XML_Writer

            'Write Master-Tag with ModuleTypeInfo
            .WriteStartElement("ModuleType_" & mod_Functions_FormSelect(_iUSINr, _iModuleNr).GetType.ToString &
                               "_TypeNo" & CInt(FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber).ToString &
                               "_USINo" & _iUSINr.ToString("00") &
                               "_ModuleNo" & _iModuleNr.ToString("00"))

            'Save Module-MinRequirement Info for PCA 
            mod_XMLHandling_Write_INT____ValueIntoXMLFile("iPCAModuleTypeNumber", CInt(FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber), "ModuleMinRequirements")
            ' Only the first value of this group passes the third argument
            ' "ModuleMinRequirements", and only the first MDS value below passes "MDS". A value
            ' added to either group gets no third argument unless one is passed explicitly.
            mod_XMLHandling_Write_STRING_ValueIntoXMLFile("sPCADescriptionLong", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.sPCADescriptionLong)
            ' The identity values are read from FriendGlobal_strctModuleInfo at the same two
            ' indexes that picked the form. One element therefore describes a single slot only
            ' while that array and the open forms agree. These helper calls take no writer
            ' argument, while element starts and ends go to XML_Writer. Both callers pass the
            ' module's XmlTextWriter as XML_Writer, so a new caller passing another writer would
            ' first need to check where the helpers write.
            mod_XMLHandling_Write_STRING_ValueIntoXMLFile("sPCADescriptionShort", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.sPCADescriptionShort)
            ' The class and subclass go through the integer writer. The element name in the file
            ' is the literal passed first, not the structure field. Renaming the field keeps old
            ' files readable, but changing the literal breaks the match with files already saved.
            mod_XMLHandling_Write_INT____ValueIntoXMLFile("iModuleClass", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.iModuleClass)
            ' The order of these calls fixes the order of the child elements, so a reader that
            ' goes by position has to follow the same sequence.
            mod_XMLHandling_Write_INT____ValueIntoXMLFile("iModuleSubClass", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.iModuleSubClass)
            ' The hardware release is stored in three forms: major and minor as integers,
            ' dHWRelease as a Double, and the release date as text. Nothing in this method checks
            ' that the two integers agree with the Double.
            mod_XMLHandling_Write_INT____ValueIntoXMLFile("iHWMajorRelease", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.iHWMajorRelease)
            mod_XMLHandling_Write_INT____ValueIntoXMLFile("iHWMinorRelease", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.iHWMinorRelease)
            ' The Double goes through the Double writer, so its text form is whatever that helper
            ' produces. A reader has to parse it with the same rules to get the same number back.
            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("dHWRelease", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.dHWRelease)
            ' CStr on a Date uses the current culture's pattern and drops the time part when the
            ' time is midnight. The saved text therefore depends on the regional settings of the
            ' machine that writes the file. A file written with one culture may not parse back to
            ' the same date on a machine that uses another.
            mod_XMLHandling_Write_STRING_ValueIntoXMLFile("dtHWReleaseDate", CStr(FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.dtHWReleaseDate))
            ' The firmware values mirror the hardware block one for one: major, minor, the Double
            ' release and the date, in that order. A reader can therefore handle both blocks with
            ' the same code.
            mod_XMLHandling_Write_INT____ValueIntoXMLFile("iFWMajorRelease", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.iFWMajorRelease)
            mod_XMLHandling_Write_INT____ValueIntoXMLFile("iFWMinorRelease", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.iFWMinorRelease)
            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("dFWRelease", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.dFWRelease)
            ' The same CStr rule applies as for the hardware date. Two machines with different
            ' regional settings save the same firmware date as different text.
            mod_XMLHandling_Write_STRING_ValueIntoXMLFile("dtFWReleaseDate", CStr(FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MinRequirementsForPCA.dtFWReleaseDate))

            'Save MDS (Module Data Set)
            If (FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_ISerial = "") Then
                ' In Visual Basic a string that is Nothing also compares equal to "". So both
                ' unset and empty MDS fields get the fixed placeholder, and every MDS element is
                ' always written with a non-empty value.
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("lSerial_MDS", "000000000000", "MDS")
            Else
                ' A stored serial is written as it is, with no length or digit check. Only the
                ' placeholder is sure to have twelve characters, and a shorter or longer stored
                ' value reaches the file unchanged.
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("lSerial_MDS", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_ISerial, "MDS")
            End If
            ' The hardware major release falls back to a two-character placeholder. The MDS fields
            ' are written with the STRING writer because the structure keeps them as text, unlike
            ' the numeric identity fields above.
            If (FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_wHWMajorRelease = "") Then
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("wHWMajorRelease_MDS", "00")
            Else
                ' Non-empty values pass through unchanged, so the placeholder width is not applied
                ' to real values. A stored "5" is written as "5", not padded to "05".
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("wHWMajorRelease_MDS", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_wHWMajorRelease)
            End If
            ' The minor-release placeholder has four characters, twice as many as the major one. A
            ' reader that splits or pads these values must allow for both widths.
            If (FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_wHWMinorRelease = "") Then
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("wHWMinorRelease_MDS", "0000")
            Else
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("wHWMinorRelease_MDS", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_wHWMinorRelease)
            End If
            ' The hardware date is a string in the MDS block, so unlike the CStr dates above it is
            ' not reformatted by culture. An empty or Nothing value gets the six-character fixed
            ' default.
            If (FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.sHWDate = "") Then
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("sHWDate_MDS", "010100")
            Else
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("sHWDate_MDS", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.sHWDate)
            End If
            ' The firmware MDS fields repeat the hardware pattern with the same placeholders: two
            ' characters for major, four for minor and six for the date. The two groups can
            ' therefore be checked side by side.
            If (FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_wFWMajorRelease = "") Then
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("wFWMajorRelease_MDS", "00")
            Else
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("wFWMajorRelease_MDS", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_wFWMajorRelease)
            End If
            If (FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_wFWMinorRelease = "") Then
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("wFWMinorRelease_MDS", "0000")
            Else
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("wFWMinorRelease_MDS", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.s_wFWMinorRelease)
            End If
            ' The firmware date default is the same six-character text as the hardware date
            ' default. A module with neither date set shows identical text in both elements.
            If (FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.sFWDate = "") Then
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("sFWDate_MDS", "010100")
            Else
                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("sFWDate_MDS", FriendGlobal_strctModuleInfo(_iUSINr, _iModuleNr).MDS.sFWDate)
            End If

            ' If mod_Functions_FormSelect gives Nothing, myDevice.Controls throws
            ' NullReferenceException here, after the module element and identity data are already
            ' written. Only direct children of the form that are TabControls are visited. Any
            ' other top-level control is not saved.
            For Each Ctrl As System.Windows.Forms.Control In myDevice.Controls

                'Store the TabPages, one at atime
                '**************************************
                'Get each TabControl within the Device
                '**************************************
                If TypeOf (Ctrl) Is System.Windows.Forms.TabControl Then
                    tabctl = New System.Windows.Forms.TabControl()
                    ' After this cast, tabctl and Ctrl refer to the same TabControl. Option Strict
                    ' On requires the explicit CType to read it as a TabControl rather than a
                    ' plain Control.
                    tabctl = CType(Ctrl, System.Windows.Forms.TabControl)

                    'Get each Tabpage within the Tabcontrol
                    '---------------------------------------------------------------
                    For Each tabPg As System.Windows.Forms.Control In Ctrl.Controls

                        ' SPI hub channel pages are reordered in their own Controls collection
                        ' before anything is written, because the For Each below walks
                        ' tabPg.Controls and the element order in the file follows it. Contains is
                        ' a case-sensitive substring test, so any page whose name includes this
                        ' text takes this path.
                        If (tabPg.Name.Contains("tabpg_SPIHubCH")) Then
                            'Put ModuleType-ComboBox at the beginning of the List
                            Dim Controllist As List(Of Control) = tabPg.Controls.Cast(Of Control)().ToList

                            'get all ComboBoxes
                            Controllist = mod_XMLHandling_PutControlAtBeginningOfTheList(Controllist, Controllist.Item(Controllist.FindIndex(Function(c) c.Name.Contains("cbo_ModuleVersion_SPI_CH"))).Name)
                            ' FindIndex returns -1 when no name contains the text, and
                            ' List.Item(-1) throws ArgumentOutOfRangeException. So every SPI hub
                            ' channel page must hold both combo boxes, or the save stops here with
                            ' the module element still open. If each call moves its target to
                            ' index 0, running them in this order leaves the connected-module
                            ' combo box first and the module-version combo box second.
                            Controllist = mod_XMLHandling_PutControlAtBeginningOfTheList(Controllist, Controllist.Item(Controllist.FindIndex(Function(c) c.Name.Contains("cbo_SelectConnectedModule_SPI_CH"))).Name)

                            'Put FunctionSelector of SPI_IO_Extension_Modules at the beginning of the List
                            For i1 As Integer = 0 To Controllist.Count - 1
                                'Replace Functionality
                                If (Controllist.Item(i1).Name.Contains("SPI_IO_Extension_Module")) Then
                                    ' The list is declared inside the branch, so each extension
                                    ' module gets its own list, filled from a fresh copy of that
                                    ' module's children.
                                    Dim itemlist As List(Of Control)
                                    ' Cast and ToList build a new List, so reordering itemlist
                                    ' leaves the module's own Controls collection untouched. The
                                    ' order only reaches the form when SetChildIndex runs in the
                                    ' loop below. The next line follows the same rule as the
                                    ' channel combo boxes: if no child name contains
                                    ' cbo_Functionality, FindIndex gives -1 and Item(-1) throws.
                                    itemlist = Controllist.Item(i1).Controls.Cast(Of Control)().ToList
                                    'get all ComboBoxes
                                    itemlist = mod_XMLHandling_PutControlAtBeginningOfTheList(itemlist, itemlist.Item(itemlist.FindIndex(Function(c) c.Name.Contains("cbo_Functionality"))).Name)

                                    'load replaced functionality into Tabpage
                                    For i2 As Integer = 0 To itemlist.Count - 1
                                        ' This writes the new child order back into the extension
                                        ' module itself. The uc_SPI_IO_Extension_Module case below
                                        ' walks that module's Controls in order, so
                                        ' cbo_Functionality is written before its siblings.
                                        tabPg.Controls.Item(i1).Controls.SetChildIndex(itemlist.Item(i2), i2)
                                    Next
                                End If
                                'load replaced Functionality into the SPI channel
                                tabPg.Controls.SetChildIndex(Controllist.Item(i1), i1)
                            Next

                        End If

                        'Start a tabpage element
                        '***********************************
                        .WriteComment("TabPage: " & tabPg.Text)
                        ' XmlTextWriter.WriteComment throws ArgumentException when the text
                        ' contains "--" or ends with "-". A tab caption like that stops the save
                        ' at the comment written just above.
                        .WriteStartElement("TabPage_" & tabPg.Name)

                        'Get each relevant/interesting Control within the PC
                        '---------------------------------------------------------------
                        For Each myControl As System.Windows.Forms.Control In tabPg.Controls

                            ' Select Case compares the exact runtime type with =. A class derived
                            ' from any control listed here matches no Case, and since there is no
                            ' Case Else it is skipped without a message. Each numbered variant
                            ' (_7_1, _7_2 ...) needs its own Case for the same reason.
                            Select Case myControl.GetType

                                'BitControl
                                '---------------------------------------------------------------
                                '- pubEnable
                                '- piNibbleValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.BitControl)
                                    ' Every control element follows one shape: start an element
                                    ' named Control_ plus the control's Name, write its values,
                                    ' then end it. A button named bit_A gives an element
                                    ' Control_bit_A. Under Option Strict On each property read
                                    ' needs a CType to the exact class, because a plain Control
                                    ' has none of these members. Two controls with the same Name
                                    ' on one page produce two sibling elements with the same name.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    ' The enable flag goes through the BOOL writer and the nibble
                                    ' value through the INT writer, so the element holds one flag
                                    ' and one integer.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbUserEnable", CType(myControl, ACU_Controls.BitControl).pbUserEnable)
                                    mod_XMLHandling_Write_INT____ValueIntoXMLFile("piNibbleValue", CType(myControl, ACU_Controls.BitControl).piNibbleValue)
                                    ' This case ends without calling
                                    ' ChangeAllFieldBackColorsToUnchangedFieldContent, unlike most
                                    ' cases below. A BitControl therefore keeps whatever change
                                    ' marking it had after a save.
                                    .WriteEndElement()

                                ' Each Case tests type equality, so at most one Case can match a
                                ' control. Reordering the Cases does not change which one runs.
                                Case GetType(ACU_Controls.CoeffSelector_7_1)
                                    ' Nothing is written for this control. The message box appears
                                    ' once for each such control found, and the save then goes on
                                    ' with the next control.
                                    ShowMessage.ShowMessage.ShowMsg("It is not possible to save 'CoeffSelector_7_1'.", ShowMsgImage.Exclamation, "Problem", "Microsoft Sans Serif", 8)

                                'ComparatorControl
                                '---------------------------------------------------------------
                                '- pbchk_ComparatorActivated
                                '- pdComparatorOnThreshold.Value
                                '- pdComparatorOffThreshold.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.ComparatorControl)
                                    ' The element holds the activation flag followed by the on and
                                    ' off thresholds. Nothing here compares the two thresholds, so
                                    ' any pair the control reports is saved as it stands.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbchk_ComparatorActivated", CType(myControl, ACU_Controls.ComparatorControl).pbchk_ComparatorActivated)
                                    ' The on threshold is written before the off threshold. Every
                                    ' other comparator pair in this method uses the same order,
                                    ' except the coefficient-selector thresholds of
                                    ' PIControllerControl_7_1.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdComparatorOnThreshold", CType(myControl, ACU_Controls.ComparatorControl).pdComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdComparatorOffThreshold", CType(myControl, ACU_Controls.ComparatorControl).pdComparatorOffThreshold)
                                    .WriteEndElement()
                                    ' The back colour is reset only after WriteEndElement returns.
                                    ' If any write above throws, the fields stay marked as
                                    ' changed. Every case below keeps the same order.
                                    CType(myControl, ACU_Controls.ComparatorControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'DifferenceMultiplierControl
                                '---------------------------------------------------------------
                                '- piMultiplierSelectedValue
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.DifferenceMultiplierControl)
                                    ' This control saves a single value. piMultiplierSelectedValue
                                    ' goes to the Double writer, which compiles under Option
                                    ' Strict On only if the property's type widens to Double.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piMultiplierSelectedValue", CType(myControl, ACU_Controls.DifferenceMultiplierControl).piMultiplierSelectedValue)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.DifferenceMultiplierControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'Interlocklist
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.InterlocklistControl)

                                    'Check, if _Interlocklist contains even 1 entry
                                    _iNumberOfInterlockListEntries = CType(myControl, ACU_Controls.InterlocklistControl).piNumberOfInterlockListEntries
                                    ' With zero entries this control writes nothing at all,
                                    ' neither the global element nor any entry. With N entries it
                                    ' writes N + 1 sibling elements, all named Control_<name>:
                                    ' first the one holding the global bit numbers, then one per
                                    ' entry. For example, 3 entries give 4 elements, and the last
                                    ' three carry piInterlockBitIndex 0, 1 and 2. A reader can
                                    ' tell them apart only by their content or position.
                                    If (_iNumberOfInterlockListEntries >= 1) Then
                                        'Write Global values
                                        .WriteStartElement("Control_" & myControl.Name)
                                        ' The four global bit numbers do not depend on
                                        ' piInterlockBitIndex, so they can be written before the
                                        ' entry loop changes that index. Each goes through the
                                        ' Double writer, so the file holds that helper's text form
                                        ' of each number.
                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForExternalControllerLock",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControl).piInterlockBitNumberForExternalControllerLock)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForModuleControllerLock",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControl).piInterlockBitNumberForModuleControllerLock)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForPSS",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControl).piInterlockBitNumberForPSS)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForMainContactor",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControl).piInterlockBitNumberForMainContactor)

                                        ' Closing the global element before the loop makes each
                                        ' entry a sibling of it rather than a child. This is what
                                        ' produces the N + 1 sibling layout described above.
                                        .WriteEndElement()

                                        'Write Info for each of the problems inside of the interlock
                                        For iInterlockCounter As Integer = 0 To (_iNumberOfInterlockListEntries - 1)
                                            ' Each entry opens an element with the same Control_
                                            ' name as the global one. With 2 entries, a control
                                            ' named il gives three Control_il elements: the global
                                            ' one first, then entries 0 and 1.
                                            .WriteStartElement("Control_" & myControl.Name)
                                            ' The index is set and
                                            ' ReadInterlockDataFromInterlockList is called before
                                            ' any entry property below is read. The last index
                                            ' assigned is N - 1, so that value stays on the
                                            ' control after the loop.
                                            CType(myControl, ACU_Controls.InterlocklistControl).piInterlockBitIndex = iInterlockCounter
                                            CType(myControl, ACU_Controls.InterlocklistControl).ReadInterlockDataFromInterlockList()
                                            'get recent data from the interlocktable
                                            .WriteElementString("piInterlockType", ACU_Controls.GlobaleElemente.f_sConvertInterlockFormTypeToString(CType(myControl, ACU_Controls.InterlocklistControl).piInterlockType))
                                            ' Names are written with the writer's own
                                            ' WriteElementString, not the module's STRING helper,
                                            ' so they go straight to XML_Writer. XmlTextWriter
                                            ' escapes characters such as < and &, so any name text
                                            ' is stored. A Nothing value gives an empty element
                                            ' rather than a missing one.
                                            .WriteElementString("psInterlockName", CType(myControl, ACU_Controls.InterlocklistControl).psInterlockName)
                                            ' The displayed name follows the same rule. Any text
                                            ' is escaped, and Nothing or an empty string still
                                            ' leaves an element in the entry.
                                            .WriteElementString("psInterlockTFTDisplayedName", CType(myControl, ACU_Controls.InterlocklistControl).psInterlockTFTDisplayedName)

                                            ' This case writes both the jumper set value and the
                                            ' jumper actual value. The two VII cases write only
                                            ' the set value, with
                                            ' pbInterlockComparatorValuePositive before it.
                                            ' Entries of the two kinds therefore have different
                                            ' sets of elements.
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockBitIsInUse", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockBitIsInUse)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockArmedByHWJumperSetValue", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockArmedByHWJumperSetValue)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockArmedByHWJumperActualValue", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockArmedByHWJumperActualValue)

                                            ' The four numeric values of an entry go through the
                                            ' Double writer, plInterlockComparatorFilterModuleID
                                            ' among them. That call compiles under Option Strict
                                            ' On only if the property's type widens to Double.
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockFilterRValue", CType(myControl, ACU_Controls.InterlocklistControl).pdInterlockFilterRValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockFilterCValue", CType(myControl, ACU_Controls.InterlocklistControl).pdInterlockFilterCValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockComparatorThresholdSetValue", CType(myControl, ACU_Controls.InterlocklistControl).pdInterlockComparatorThresholdSetValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plInterlockComparatorFilterModuleID", CType(myControl, ACU_Controls.InterlocklistControl).plInterlockComparatorFilterModuleID)

                                            ' The four tripline flags are written one after
                                            ' another, in order 1 to 4. All three interlock cases
                                            ' use this same order.
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline1", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockConnectedToTripline1)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline2", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockConnectedToTripline2)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline3", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockConnectedToTripline3)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline4", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockConnectedToTripline4)

                                            ' Only this case writes pbInterlockNotPending and
                                            ' pbInterlockNotMemorized; neither VII case does. A
                                            ' reader that expects them must check which control
                                            ' type wrote the entry.
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockNotPending", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockNotPending)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockNotMemorized", CType(myControl, ACU_Controls.InterlocklistControl).pbInterlockNotMemorized)
                                            ' The two capture flags close the flag group here. In
                                            ' the VII cases, pbInterlockConditionallyEnabled
                                            ' follows them.
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbCapturePendingInterlock", CType(myControl, ACU_Controls.InterlocklistControl).pbCapturePendingInterlock)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbCaptureMemorizedInterlock", CType(myControl, ACU_Controls.InterlocklistControl).pbCaptureMemorizedInterlock)

                                            ' The index stored is the loop counter, not a value
                                            ' read back from the control, so entries are always
                                            ' numbered 0 to N - 1 in the order written.
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitIndex", iInterlockCounter)
                                            ' This ends the entry's element. After the loop, this
                                            ' case clears no pbUserChangedControlSettings flag and
                                            ' resets no back colours, unlike the two VII cases.
                                            .WriteEndElement()
                                        Next
                                    End If

                                'InterlocklistVII
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.InterlocklistControlVII)

                                    'Check, if _Interlocklist contains even 1 entry
                                    _iNumberOfInterlockListEntries = CType(myControl, ACU_Controls.InterlocklistControlVII).piNumberOfInterlockListEntries
                                    ' The layout is the same as InterlocklistControl above, with
                                    ' pbchk_NewInterlockModel_Checked added to the global element
                                    ' and a different set of per-entry flags. The element names
                                    ' alone do not show which of the interlock types wrote an
                                    ' entry.
                                    If (_iNumberOfInterlockListEntries >= 1) Then
                                        'Write Global values
                                        .WriteStartElement("Control_" & myControl.Name)
                                        ' The global element of this variant starts with the same
                                        ' four bit numbers as InterlocklistControl, in the same
                                        ' order. A reader can therefore treat the first four
                                        ' children of both kinds alike.
                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForExternalControllerLock",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII).piInterlockBitNumberForExternalControllerLock)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForModuleControllerLock",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII).piInterlockBitNumberForModuleControllerLock)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForPSS",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII).piInterlockBitNumberForPSS)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForMainContactor",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII).piInterlockBitNumberForMainContactor)

                                        ' This flag is the only addition to the global element
                                        ' compared with InterlocklistControl. It goes through the
                                        ' BOOL writer as the fifth and last value.
                                        mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbchk_NewInterlockModel_Checked",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII).pbchk_NewInterlockModel_Checked)

                                        ' As in the first interlock case, the global element is
                                        ' closed before any entry is written, so the entries stay
                                        ' its siblings.
                                        .WriteEndElement()

                                        'Write Info for each of the problems inside of the interlock
                                        For iInterlockCounter As Integer = 0 To (_iNumberOfInterlockListEntries - 1)
                                            .WriteStartElement("Control_" & myControl.Name)
                                            ' The For loop reads its end bound once, so the count
                                            ' taken before the loop fixes the number of entries. A
                                            ' change to the control's entry count while the loop
                                            ' runs is not seen.
                                            CType(myControl, ACU_Controls.InterlocklistControlVII).piInterlockBitIndex = iInterlockCounter
                                            CType(myControl, ACU_Controls.InterlocklistControlVII).ReadInterlockDataFromInterlockList()

                                            ' GlobaleElemente.f_sConvertInterlockFormTypeToString
                                            ' turns piInterlockType into text before it is
                                            ' written. The file holds that function's text, not
                                            ' the raw value, so a reader needs the matching
                                            ' reverse mapping.
                                            .WriteElementString("piInterlockType", ACU_Controls.GlobaleElemente.f_sConvertInterlockFormTypeToString(CType(myControl, ACU_Controls.InterlocklistControlVII).piInterlockType))
                                            .WriteElementString("psInterlockName", CType(myControl, ACU_Controls.InterlocklistControlVII).psInterlockName)
                                            .WriteElementString("psInterlockTFTDisplayedName", CType(myControl, ACU_Controls.InterlocklistControlVII).psInterlockTFTDisplayedName)

                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockBitIsInUse", CType(myControl, ACU_Controls.InterlocklistControlVII).pbInterlockBitIsInUse)
                                            ' pbInterlockComparatorValuePositive sits between the
                                            ' in-use flag and the jumper set value. The first
                                            ' interlock case writes no such element.
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockComparatorValuePositive", CType(myControl, ACU_Controls.InterlocklistControlVII).pbInterlockComparatorValuePositive)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockArmedByHWJumperSetValue", CType(myControl, ACU_Controls.InterlocklistControlVII).pbInterlockArmedByHWJumperSetValue)

                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockFilterRValue", CType(myControl, ACU_Controls.InterlocklistControlVII).pdInterlockFilterRValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockFilterCValue", CType(myControl, ACU_Controls.InterlocklistControlVII).pdInterlockFilterCValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockComparatorThresholdSetValue", CType(myControl, ACU_Controls.InterlocklistControlVII).pdInterlockComparatorThresholdSetValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plInterlockComparatorFilterModuleID", CType(myControl, ACU_Controls.InterlocklistControlVII).plInterlockComparatorFilterModuleID)

                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline1", CType(myControl, ACU_Controls.InterlocklistControlVII).pbInterlockConnectedToTripline1)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline2", CType(myControl, ACU_Controls.InterlocklistControlVII).pbInterlockConnectedToTripline2)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline3", CType(myControl, ACU_Controls.InterlocklistControlVII).pbInterlockConnectedToTripline3)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline4", CType(myControl, ACU_Controls.InterlocklistControlVII).pbInterlockConnectedToTripline4)

                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbCapturePendingInterlock", CType(myControl, ACU_Controls.InterlocklistControlVII).pbCapturePendingInterlock)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbCaptureMemorizedInterlock", CType(myControl, ACU_Controls.InterlocklistControlVII).pbCaptureMemorizedInterlock)
                                            ' Both VII cases write this flag, but
                                            ' InterlocklistControl does not, so its presence is
                                            ' one way to tell the entry layouts apart.
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConditionallyEnabled", CType(myControl, ACU_Controls.InterlocklistControlVII).pbInterlockConditionallyEnabled)

                                            ' The index element comes last in every entry of all
                                            ' three interlock cases. The loop counter, an Integer,
                                            ' is passed to the Double writer.
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitIndex", iInterlockCounter)
                                            .WriteEndElement()
                                        Next

                                        ' The changed flag is cleared only inside the If, so a
                                        ' list with no entries keeps whatever flag it had.
                                        CType(myControl, ACU_Controls.InterlocklistControlVII).pbUserChangedControlSettings = False
                                    End If

                                'InterlocklistVII_7_1
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.InterlocklistControlVII_7_1)

                                    'Check, if _Interlocklist contains even 1 entry
                                    _iNumberOfInterlockListEntries = CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).piNumberOfInterlockListEntries
                                    ' The global element here adds pbThisModuleHasDigitalFilters.
                                    ' Each entry adds the two digital-filter flags after
                                    ' pbInterlockConditionallyEnabled.
                                    If (_iNumberOfInterlockListEntries >= 1) Then
                                        'Write Global values
                                        .WriteStartElement("Control_" & myControl.Name)
                                        ' The first four global values repeat the other two
                                        ' interlock cases exactly, in name and order.
                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForExternalControllerLock",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).piInterlockBitNumberForExternalControllerLock)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForModuleControllerLock",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).piInterlockBitNumberForModuleControllerLock)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForPSS",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).piInterlockBitNumberForPSS)

                                        mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitNumberForMainContactor",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).piInterlockBitNumberForMainContactor)

                                        mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbchk_NewInterlockModel_Checked",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbchk_NewInterlockModel_Checked)

                                        ' pbThisModuleHasDigitalFilters comes last in the global
                                        ' element, after pbchk_NewInterlockModel_Checked, so this
                                        ' global element has six values.
                                        mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbThisModuleHasDigitalFilters",
                                                                                      CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbThisModuleHasDigitalFilters)

                                        .WriteEndElement()

                                        'Write Info for each of the problems inside of the interlock
                                        For iInterlockCounter As Integer = 0 To (_iNumberOfInterlockListEntries - 1)
                                            .WriteStartElement("Control_" & myControl.Name)
                                            CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).piInterlockBitIndex = iInterlockCounter
                                            CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).ReadInterlockDataFromInterlockList()

                                            .WriteElementString("piInterlockType", ACU_Controls.GlobaleElemente.f_sConvertInterlockFormTypeToString(CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).piInterlockType))
                                            .WriteElementString("psInterlockName", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).psInterlockName)
                                            .WriteElementString("psInterlockTFTDisplayedName", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).psInterlockTFTDisplayedName)

                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockBitIsInUse", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockBitIsInUse)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockComparatorValuePositive", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockComparatorValuePositive)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockArmedByHWJumperSetValue", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockArmedByHWJumperSetValue)

                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockFilterRValue", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pdInterlockFilterRValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockFilterCValue", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pdInterlockFilterCValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdInterlockComparatorThresholdSetValue", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pdInterlockComparatorThresholdSetValue)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plInterlockComparatorFilterModuleID", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).plInterlockComparatorFilterModuleID)

                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline1", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockConnectedToTripline1)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline2", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockConnectedToTripline2)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline3", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockConnectedToTripline3)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConnectedToTripline4", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockConnectedToTripline4)

                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbCapturePendingInterlock", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbCapturePendingInterlock)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbCaptureMemorizedInterlock", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbCaptureMemorizedInterlock)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockConditionallyEnabled", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockConditionallyEnabled)

                                            ' Both digital-filter flags are written for every
                                            ' entry, whatever the global
                                            ' pbThisModuleHasDigitalFilters holds. Nothing here
                                            ' drops them when the module reports no digital
                                            ' filters.
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockSupportsDigitalFilter", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockSupportsDigitalFilter)
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInterlockDigitalFilterIsEnabled", CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbInterlockDigitalFilterIsEnabled)

                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piInterlockBitIndex", iInterlockCounter)
                                            .WriteEndElement()
                                        Next

                                        CType(myControl, ACU_Controls.InterlocklistControlVII_7_1).pbUserChangedControlSettings = False
                                    End If

                                'LevelDetectorControl
                                '---------------------------------------------------------------
                                '- pbLevelDetectorActivated
                                '- pdtbo_LevelThreshold.Value
                                '- pdtbo_DelayForLDOutput1_in_s.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.LevelDetectorControl)

                                    ' This element holds three values in a fixed order: the
                                    ' activation flag, the level threshold and the delay.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbLevelDetectorActivated", CType(myControl, ACU_Controls.LevelDetectorControl).pbLevelDetectorActivated)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdtbo_LevelThreshold", CType(myControl, ACU_Controls.LevelDetectorControl).pdtbo_LevelThreshold)
                                    ' The delay element keeps the _in_s ending exactly as written.
                                    ' It goes through the Double writer like the threshold before
                                    ' it.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdtbo_DelayForLDOutput1_in_s", CType(myControl, ACU_Controls.LevelDetectorControl).pdtbo_DelayForLDOutput1_in_s)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.LevelDetectorControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'LimitControllerControl
                                '---------------------------------------------------------------
                                '- pdP1Value.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '- pdPosThreshold.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.LimitControllerControl)
                                    ' Four Double values are written in this order: P1, the
                                    ' maximum, the minimum and the positive threshold.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP1Value", CType(myControl, ACU_Controls.LimitControllerControl).pdP1Value)
                                    ' Here, as in every other case that writes both limits,
                                    ' pdUoMaxValue comes before pdUoMinValue within the element.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.LimitControllerControl).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.LimitControllerControl).pdUoMinValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPosThreshold", CType(myControl, ACU_Controls.LimitControllerControl).pdPosThreshold)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.LimitControllerControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'ListControl_7_0
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.ListControl_7_0)

                                    ' If plstListControlEntries is Nothing, Count throws
                                    ' NullReferenceException. Each entry becomes its own
                                    ' Control_<name> element with piBitNr set to its list
                                    ' position. Entries "A" and "B" give two elements with piBitNr
                                    ' 0 and 1. An empty list writes no element, but the flag below
                                    ' is still cleared.
                                    Dim plstListControlEntries As List(Of String) = CType(myControl, ACU_Controls.ListControl_7_0).plstListControlEntries
                                    ' The loop's end bound is read once, so items added or removed
                                    ' during the loop are not seen. With three entries, three
                                    ' elements are written, each named like the control and
                                    ' numbered 0 to 2 in piBitNr.
                                    For i1 As Integer = 0 To (plstListControlEntries.Count - 1)
                                        .WriteStartElement("Control_" & myControl.Name)
                                        ' The position goes through the INT writer, so piBitNr is
                                        ' the entry's place in the list, not a value stored in the
                                        ' entry itself.
                                        mod_XMLHandling_Write_INT____ValueIntoXMLFile("piBitNr", i1)
                                        ' The entry text is written with WriteElementString, which
                                        ' escapes special characters. A Nothing entry gives an
                                        ' empty psBitName element.
                                        .WriteElementString("psBitName", plstListControlEntries.Item(i1))
                                        .WriteEndElement()
                                    Next

                                    'This flag is set if the user changes any of the items within the listcontrol,
                                    'or changes the selection in any combobox in any item.
                                    'Resetting it now, to remove the Orange BackColor.
                                    CType(myControl, ACU_Controls.ListControl_7_0).pbUserChangedControlSettings = False

                                'MinMaxControl
                                '---------------------------------------------------------------
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.MinMaxControl)
                                    ' Only the two limits are saved, maximum first. The element
                                    ' has no activation flag or threshold.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.MinMaxControl).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.MinMaxControl).pdUoMinValue)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.MinMaxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'MuxControl
                                '---------------------------------------------------------------
                                '- piMuxSelectedIndex
                                '- psMuxSelectedItem
                                '- pbInvertedOutput
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.MuxControl)
                                    ' The selected index is written first through the INT writer,
                                    ' then the item text, then the inversion flag.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_INT____ValueIntoXMLFile("piMuxSelectedIndex", CType(myControl, ACU_Controls.MuxControl).piMuxSelectedIndex)
                                    ' A SelectedIndex of -1 means no selection. In that case
                                    ' psMuxSelectedItem is not read, and an empty string is
                                    ' written so the element exists either way.
                                    If (CType(myControl, ACU_Controls.MuxControl).piMuxSelectedIndex >= 0) Then
                                        ' The index test guards only the no-selection case. If
                                        ' psMuxSelectedItem returned Nothing while the index is 0
                                        ' or more, ToString would throw NullReferenceException.
                                        mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMuxSelectedItem", CType(myControl, ACU_Controls.MuxControl).psMuxSelectedItem.ToString)
                                    Else
                                        mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMuxSelectedItem", "")
                                    End If
                                    ' The inversion flag is written after either branch, so every
                                    ' MuxControl element holds all three values, whatever the
                                    ' selection.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInvertedOutput", CType(myControl, ACU_Controls.MuxControl).pbInvertedOutput)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PIControllerControl
                                '---------------------------------------------------------------
                                '- pdIValue.Value
                                '- pdP1Value.Value
                                '- pdP2Value.Value
                                '- pi_mco_P2EnCompInputSel_SelectedIndex
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                '- piStaticValueOutSelectedIndex
                                '- psStaticValueOutSelectedItem
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PIControllerControl)
                                    ' The controller element starts with the control's name text.
                                    ' The I, P1 and P2 groups follow, then the I-part disable and
                                    ' static-output comparators, the limits, the expert flag and
                                    ' the selector.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    ' psControlName is written with the writer's own
                                    ' WriteElementString, so it goes straight into the open
                                    ' Control_ element. A Nothing value gives an empty element.
                                    .WriteElementString("psControlName", CType(myControl, ACU_Controls.PIControllerControl).psControlName)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIValue", CType(myControl, ACU_Controls.PIControllerControl).pdIValue)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbIControllerSlowActive", CType(myControl, ACU_Controls.PIControllerControl).pbIControllerSlowActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP1Value", CType(myControl, ACU_Controls.PIControllerControl).pdP1Value)
                                    ' The P2 part comparator is saved as flag, on threshold, then
                                    ' off threshold. The I-part disable and static-output
                                    ' comparators below use the same three-value shape.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbP2PartComparatorActive", CType(myControl, ACU_Controls.PIControllerControl).pbP2PartComparatorActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP2PartComparatorOnThreshold", CType(myControl, ACU_Controls.PIControllerControl).pdP2PartComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP2PartComparatorOffThreshold", CType(myControl, ACU_Controls.PIControllerControl).pdP2PartComparatorOffThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP2Value", CType(myControl, ACU_Controls.PIControllerControl).pdP2Value)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbIPartDisableComparatorActive", CType(myControl, ACU_Controls.PIControllerControl).pbIPartDisableComparatorActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIPartDisableComparatorOnThreshold", CType(myControl, ACU_Controls.PIControllerControl).pdIPartDisableComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIPartDisableComparatorOffThreshold", CType(myControl, ACU_Controls.PIControllerControl).pdIPartDisableComparatorOffThreshold)
                                    ' The static-output comparator is the last of the three
                                    ' comparators, followed by the two limits.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbStaticValueOutActive", CType(myControl, ACU_Controls.PIControllerControl).pbStaticValueOutActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdStaticValueOutComparatorOnThreshold", CType(myControl, ACU_Controls.PIControllerControl).pdStaticValueOutComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdStaticValueOutComparatorOffThreshold", CType(myControl, ACU_Controls.PIControllerControl).pdStaticValueOutComparatorOffThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PIControllerControl).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PIControllerControl).pdUoMinValue)
                                    ' The expert mode flag is saved like any other value. Nothing
                                    ' in this method writes different elements when it is off.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbchk_ExpertMode", CType(myControl, ACU_Controls.PIControllerControl).pbchk_ExpertMode)

                                    'MuxControls of PI-Controller
                                    mod_XMLHandling_Write_INT____ValueIntoXMLFile("pi_mco_P2EnCompInputSel_SelectedIndex", CType(myControl, ACU_Controls.PIControllerControl).pi_mco_P2EnCompInputSel_SelectedIndex)
                                    ' This uses the same -1 guard as MuxControl, so the selected
                                    ' item element is present even with no selection.
                                    If (CType(myControl, ACU_Controls.PIControllerControl).pi_mco_P2EnCompInputSel_SelectedIndex >= 0) Then
                                        ' This has the same guard as MuxControl. An index of -1
                                        ' writes an empty item, and ToString runs only for an
                                        ' index of 0 or more.
                                        mod_XMLHandling_Write_STRING_ValueIntoXMLFile("ps_mco_P2EnCompInputSel_SelectedItem", CType(myControl, ACU_Controls.PIControllerControl).ps_mco_P2EnCompInputSel_SelectedItem.ToString)
                                    Else
                                        mod_XMLHandling_Write_STRING_ValueIntoXMLFile("ps_mco_P2EnCompInputSel_SelectedItem", "")
                                    End If

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PIControllerControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PIControllerControl_7_1
                                '---------------------------------------------------------------
                                '- pid_Value.Value
                                '- pip1_Value.Value
                                '- pip2_Value.Value
                                '- pi_mco_P2EnCompInputSel_SelectedIndex
                                '- piUomax_Value.Value
                                '- piUomin_Value.Value
                                '- pi_CoeffSel_comp1_OffThr.Value 
                                '- pi_CoeffSel_comp2_OffThr.Value 
                                '- pi_CoeffSel_comp3_OffThr.Value 
                                '- pi_CoeffSel_comp4_OffThr.Value 
                                '- pi_CoeffSel_comp1_OnThr.Value  
                                '- pi_CoeffSel_comp2_OnThr.Value  
                                '- pi_CoeffSel_comp3_OnThr.Value  
                                '- pi_CoeffSel_comp4_OnThr.Value 
                                '- pi_CoeffSelkP1_1_Value.Value   
                                '- pi_CoeffSelkP1_2_Value.Value   
                                '- pi_CoeffSelkP1_3_Value.Value   
                                '- pi_CoeffSelkP1_4_Value.Value   
                                '- pi_CoeffSelkP1_5_Value.Value   
                                '- pi_CoeffSelkI_1_Value.Value    
                                '- pi_CoeffSelkI_2_Value.Value    
                                '- pi_CoeffSelkI_3_Value.Value    
                                '- pi_CoeffSelkI_4_Value.Value    
                                '- pi_CoeffSelkI_5_Value.Value    
                                '
                                '- pi_CoeffSelchk_EnableCoeffSel
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PIControllerControl_7_1)
                                    ' This case begins with the same elements as
                                    ' PIControllerControl and inserts three logic-combined values
                                    ' after the P2 comparator. The coefficient-selector values are
                                    ' added at the end, so its element holds many more values than
                                    ' the older controller.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    .WriteElementString("psControlName", CType(myControl, ACU_Controls.PIControllerControl_7_1).psControlName)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIValue", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdIValue)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbIControllerSlowActive", CType(myControl, ACU_Controls.PIControllerControl_7_1).pbIControllerSlowActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP1Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdP1Value)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbP2PartComparatorActive", CType(myControl, ACU_Controls.PIControllerControl_7_1).pbP2PartComparatorActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP2PartComparatorOnThreshold", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdP2PartComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP2PartComparatorOffThreshold", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdP2PartComparatorOffThreshold)

                                    ' These three element names are written as
                                    ' "pP2PartComparator..._LogicConbined", unlike the
                                    ' ..._LogicCombined properties they read. This spelling is
                                    ' what appears in the file, so a reader must look for it.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pP2PartComparatorActive_LogicConbined", CType(myControl, ACU_Controls.PIControllerControl_7_1).pbP2PartComparatorActive_LogicCombined)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pP2PartComparatorOnThreshold_LogicConbined", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdP2PartComparatorOnThreshold_LogicCombined)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pP2PartComparatorOffThreshold_LogicConbined", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdP2PartComparatorOffThreshold_LogicCombined)

                                    ' From pdP2Value up to the selector, the order matches
                                    ' PIControllerControl again, so the two layouts differ only in
                                    ' the inserted and appended values.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP2Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdP2Value)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbIPartDisableComparatorActive", CType(myControl, ACU_Controls.PIControllerControl_7_1).pbIPartDisableComparatorActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIPartDisableComparatorOnThreshold", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdIPartDisableComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIPartDisableComparatorOffThreshold", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdIPartDisableComparatorOffThreshold)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbStaticValueOutActive", CType(myControl, ACU_Controls.PIControllerControl_7_1).pbStaticValueOutActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdStaticValueOutComparatorOnThreshold", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdStaticValueOutComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdStaticValueOutComparatorOffThreshold", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdStaticValueOutComparatorOffThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdUoMinValue)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbchk_ExpertMode", CType(myControl, ACU_Controls.PIControllerControl_7_1).pbchk_ExpertMode)

                                    'MuxControls of PI-Controller
                                    mod_XMLHandling_Write_INT____ValueIntoXMLFile("pi_mco_P2EnCompInputSel_SelectedIndex", CType(myControl, ACU_Controls.PIControllerControl_7_1).pi_mco_P2EnCompInputSel_SelectedIndex)
                                    If (CType(myControl, ACU_Controls.PIControllerControl_7_1).pi_mco_P2EnCompInputSel_SelectedIndex >= 0) Then
                                        mod_XMLHandling_Write_STRING_ValueIntoXMLFile("ps_mco_P2EnCompInputSel_SelectedItem", CType(myControl, ACU_Controls.PIControllerControl_7_1).ps_mco_P2EnCompInputSel_SelectedItem.ToString)
                                    Else
                                        mod_XMLHandling_Write_STRING_ValueIntoXMLFile("ps_mco_P2EnCompInputSel_SelectedItem", "")
                                    End If

                                    ' The off thresholds of the four coefficient comparators are
                                    ' written before their on thresholds, each group in order 1 to
                                    ' 4. Elsewhere in this method the on threshold comes first.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSel_comp1_OffThr", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSel_comp1_OffThr)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSel_comp2_OffThr", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSel_comp2_OffThr)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSel_comp3_OffThr", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSel_comp3_OffThr)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSel_comp4_OffThr", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSel_comp4_OffThr)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSel_comp1_OnThr", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSel_comp1_OnThr)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSel_comp2_OnThr", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSel_comp2_OnThr)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSel_comp3_OnThr", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSel_comp3_OnThr)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSel_comp4_OnThr", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSel_comp4_OnThr)

                                    ' The five kP1 coefficients come first and the five kI
                                    ' coefficients follow, each numbered 1 to 5, ten values in
                                    ' all.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkP1_1_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkP1_1_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkP1_2_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkP1_2_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkP1_3_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkP1_3_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkP1_4_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkP1_4_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkP1_5_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkP1_5_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkI_1_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkI_1_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkI_2_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkI_2_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkI_3_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkI_3_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkI_4_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkI_4_Value)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCoeffSelkI_5_Value", CType(myControl, ACU_Controls.PIControllerControl_7_1).pdCoeffSelkI_5_Value)

                                    ' The coefficient-selector enable flag is the last value of
                                    ' the element, after all ten coefficients.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbCoeffSelchk_EnableCoeffSel", CType(myControl, ACU_Controls.PIControllerControl_7_1).pbCoeffSelchk_EnableCoeffSel)

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PIControllerControl_7_1).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PilotControllerControl
                                '---------------------------------------------------------------
                                '- pdP1Value.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                '- pdPulseValueA.Value
                                '- pdPulseValueB.Value
                                '- pdPulseValueC.Value
                                '- pdPulseValueD.Value
                                '---------------------------------------------------------------
                                '- piPulseTimeA.Value
                                '- piPulseTimeB.Value
                                '- piPulseTimeC.Value
                                '- piPulseTimeD.Value
                                '---------------------------------------------------------------
                                '- pdCurrentThresholdB.Value
                                '- pdCurrentThresholdC.Value
                                '- pdCurrentThresholdD.Value
                                '- pbPulsActiveSwitch
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PilotControllerControl)
                                    ' The limits are written before P1, although the list in the
                                    ' comment above puts P1 first. The file follows the code
                                    ' order.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PilotControllerControl).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PilotControllerControl).pdUoMinValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdP1Value", CType(myControl, ACU_Controls.PilotControllerControl).pdP1Value)
                                    ' The pulse values A to D are written as one group of four,
                                    ' and the pulse times A to D as a second group.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPulseValueA", CType(myControl, ACU_Controls.PilotControllerControl).pdPulseValueA)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPulseValueB", CType(myControl, ACU_Controls.PilotControllerControl).pdPulseValueB)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPulseValueC", CType(myControl, ACU_Controls.PilotControllerControl).pdPulseValueC)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPulseValueD", CType(myControl, ACU_Controls.PilotControllerControl).pdPulseValueD)
                                    ' The pulse times go through the Double writer despite their
                                    ' pi prefix. Under Option Strict On this compiles only for a
                                    ' type that widens to Double.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piPulseTimeA", CType(myControl, ACU_Controls.PilotControllerControl).piPulseTimeA)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piPulseTimeB", CType(myControl, ACU_Controls.PilotControllerControl).piPulseTimeB)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piPulseTimeC", CType(myControl, ACU_Controls.PilotControllerControl).piPulseTimeC)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piPulseTimeD", CType(myControl, ACU_Controls.PilotControllerControl).piPulseTimeD)
                                    ' Current thresholds are written only for B, C and D. No
                                    ' threshold A element is written.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCurrentThresholdB", CType(myControl, ACU_Controls.PilotControllerControl).pdCurrentThresholdB)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCurrentThresholdC", CType(myControl, ACU_Controls.PilotControllerControl).pdCurrentThresholdC)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCurrentThresholdD", CType(myControl, ACU_Controls.PilotControllerControl).pdCurrentThresholdD)
                                    ' The pulse switch flag closes the element, making fifteen
                                    ' values in all.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbPulsActiveSwitch", CType(myControl, ACU_Controls.PilotControllerControl).pbPulsActiveSwitch)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PilotControllerControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PWMControl
                                '---------------------------------------------------------------
                                '- piModeSelectedIndex
                                '- piFrequencySelectedIndex
                                '--------------------------------------------------------
                                '- piBlockModeSelectedIndex
                                '- piDeadtimeV1V4SelectedIndex
                                '- piDeadtimeV5SelectedIndex
                                '- piDeadtimeV6SelectedIndex
                                '- piV5V6BlocktimeSelectedIndex
                                '---------------------------------------------------------------
                                '- pdUoControllerBlockValue.Value
                                '- pdV5OnThreshold.Value
                                '- pdV6OnThreshold.Value
                                '- pdIGBTGateOnResistorV1V4
                                '- pdIGBTGateOnResistorV5.Value
                                '- pdIGBTGateOnResistorV6.Value
                                '- pdIGBTGateOffResistorV1V4.Value
                                '- pdIGBTGateOffResistorV5.Value
                                '- pdIGBTGateOffResistorV6.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PWMControl)
                                    ' This element holds eighteen values: seven selections (mode,
                                    ' frequency, block mode, three dead times and the V5V6 block
                                    ' time), three thresholds, six gate resistors and the two
                                    ' limits.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    ' Several values named as indexes or integers go through the
                                    ' Double writer. Under Option Strict On this is accepted only
                                    ' for types that widen to Double, and the file holds whatever
                                    ' text that writer produces.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piModeSelectedIndex", CType(myControl, ACU_Controls.PWMControl).piModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piFrequencySelectedIndex", CType(myControl, ACU_Controls.PWMControl).piFrequencySelectedIndex)
                                    ' Block mode and the four timing selections follow the mode
                                    ' and frequency, each through the Double writer.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piBlockModeSelectedIndex", CType(myControl, ACU_Controls.PWMControl).piBlockModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV1V4SelectedIndex", CType(myControl, ACU_Controls.PWMControl).piDeadtimeV1V4SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV5SelectedIndex", CType(myControl, ACU_Controls.PWMControl).piDeadtimeV5SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV6SelectedIndex", CType(myControl, ACU_Controls.PWMControl).piDeadtimeV6SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piV5V6BlocktimeSelectedIndex", CType(myControl, ACU_Controls.PWMControl).piV5V6BlocktimeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoControllerBlockValue", CType(myControl, ACU_Controls.PWMControl).pdUoControllerBlockValue)
                                    ' The V5 and V6 on thresholds are saved as two separate
                                    ' values. Nothing here relates one to the other.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV5OnThreshold", CType(myControl, ACU_Controls.PWMControl).pdV5OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV6OnThreshold", CType(myControl, ACU_Controls.PWMControl).pdV6OnThreshold)
                                    ' The gate resistors come as three on values and then three
                                    ' off values, each group in the order V1V4, V5, V6.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV1V4", CType(myControl, ACU_Controls.PWMControl).pdIGBTGateOnResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV5", CType(myControl, ACU_Controls.PWMControl).pdIGBTGateOnResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV6", CType(myControl, ACU_Controls.PWMControl).pdIGBTGateOnResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV1V4", CType(myControl, ACU_Controls.PWMControl).pdIGBTGateOffResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV5", CType(myControl, ACU_Controls.PWMControl).pdIGBTGateOffResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV6", CType(myControl, ACU_Controls.PWMControl).pdIGBTGateOffResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PWMControl).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PWMControl).pdUoMinValue)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PWMControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PWMControlVariableFrequenz
                                '---------------------------------------------------------------
                                '- piModeSelectedIndex
                                '- pdOutputFrequency
                                '- pbHighPresicionModeActive
                                '---------------------------------------------------------
                                '- piBlockModeSelectedIndex
                                '- piDeadtimeV1V4SelectedIndex
                                '- piDeadtimeV5SelectedIndex
                                '- piDeadtimeV6SelectedIndex
                                '- piV5V6BlocktimeSelectedIndex
                                '---------------------------------------------------------------
                                '- pdUoControllerBlockValue.Value
                                '- pdV5OnThreshold.Value
                                '- pdV6OnThreshold.Value
                                '- pdIGBTGateOnResistorV1V4
                                '- pdIGBTGateOnResistorV5.Value
                                '- pdIGBTGateOnResistorV6.Value
                                '- pdIGBTGateOffResistorV1V4.Value
                                '- pdIGBTGateOffResistorV5.Value
                                '- pdIGBTGateOffResistorV6.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PWMControlVariableFrequenz)
                                    ' The variable-frequency element follows PWMControl's layout,
                                    ' but pdOutputFrequency and pbHighPresicionModeActive take the
                                    ' place of piFrequencySelectedIndex. That gives nineteen
                                    ' values instead of eighteen.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).piModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOutputFrequency", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdOutputFrequency)
                                    ' The element name keeps the spelling "Presicion" as written.
                                    ' A reader has to look for this exact text.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbHighPresicionModeActive", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pbHighPresicionModeActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piBlockModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).piBlockModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV1V4SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).piDeadtimeV1V4SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV5SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).piDeadtimeV5SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV6SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).piDeadtimeV6SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piV5V6BlocktimeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).piV5V6BlocktimeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoControllerBlockValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdUoControllerBlockValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV5OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdV5OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV6OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdV6OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdIGBTGateOnResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdIGBTGateOnResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdIGBTGateOnResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdIGBTGateOffResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdIGBTGateOffResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdIGBTGateOffResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz).pdUoMinValue)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PWMControlVariableFrequenz).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PWMControlVariableFrequenz_7_1
                                '---------------------------------------------------------------
                                '- piModeSelectedIndex
                                '- pdOutputFrequency
                                '- pbHighPresicionModeActive
                                '---------------------------------------------------------
                                '- piBlockModeSelectedIndex
                                '- piDeadtimeV1V4SelectedIndex
                                '- piDeadtimeV5SelectedIndex
                                '- piDeadtimeV6SelectedIndex
                                '- piV5V6BlocktimeSelectedIndex
                                '---------------------------------------------------------------
                                '- pdUoControllerBlockValue.Value
                                '- pdV5OnThreshold.Value
                                '- pdV6OnThreshold.Value
                                '- pdIGBTGateOnResistorV1V4
                                '- pdIGBTGateOnResistorV5.Value
                                '- pdIGBTGateOnResistorV6.Value
                                '- pdIGBTGateOffResistorV1V4.Value
                                '- pdIGBTGateOffResistorV5.Value
                                '- pdIGBTGateOffResistorV6.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PWMControlVariableFrequenz_7_1)
                                    ' The 7_1 layout is the PWMControlVariableFrequenz layout
                                    ' followed by seven more values: the delta-I comparator
                                    ' selector, the V9V12 dead time, two delta-I thresholds and
                                    ' the two V9V12 gate resistors, twenty-six in all.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).piModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOutputFrequency", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdOutputFrequency)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbHighPresicionModeActive", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pbHighPresicionModeActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piBlockModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).piBlockModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV1V4SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).piDeadtimeV1V4SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV5SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).piDeadtimeV5SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV6SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).piDeadtimeV6SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piV5V6BlocktimeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).piV5V6BlocktimeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoControllerBlockValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdUoControllerBlockValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV5OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdV5OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV6OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdV6OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdIGBTGateOnResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdIGBTGateOnResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdIGBTGateOnResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdIGBTGateOffResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdIGBTGateOffResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdIGBTGateOffResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdUoMinValue)

                                    ' The delta-I comparator input is saved as index then item
                                    ' text, like the other selectors. Here the index goes through
                                    ' the Double writer.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piMco_Delta_I_CompInputMuxSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).piMco_Delta_I_CompInputMuxSelectedIndex)
                                    ' The item text is taken with ToString without testing the
                                    ' index first, unlike the MuxControl case.
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMco_Delta_I_CompInputMuxSelectedItem", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).psMco_Delta_I_CompInputMuxSelectedItem.ToString)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV9V12SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).piDeadtimeV9V12SelectedIndex)
                                    ' The delta-I on threshold is written before the off
                                    ' threshold.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIThrOn", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdDeltaIThrOn)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIThrOff", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdDeltaIThrOff)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV9V12", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdIGBTGateOnResistorV9V12)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV9V12", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).pdIGBTGateOffResistorV9V12)

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_1).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PWMControlVariableFrequenz_7_2
                                '---------------------------------------------------------------
                                '- piModeSelectedIndex
                                '- pdOutputFrequency
                                '- pbHighPresicionModeActive
                                '---------------------------------------------------------
                                '- piBlockModeSelectedIndex
                                '- piDeadtimeV1V4SelectedIndex
                                '- piDeadtimeV5SelectedIndex
                                '- piDeadtimeV6SelectedIndex
                                '- piV5V6BlocktimeSelectedIndex
                                '---------------------------------------------------------------
                                '- pdUoControllerBlockValue.Value
                                '- pdV5OnThreshold.Value
                                '- pdV6OnThreshold.Value
                                '- pdIGBTGateOnResistorV1V4
                                '- pdIGBTGateOnResistorV5.Value
                                '- pdIGBTGateOnResistorV6.Value
                                '- pdIGBTGateOffResistorV1V4.Value
                                '- pdIGBTGateOffResistorV5.Value
                                '- pdIGBTGateOffResistorV6.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PWMControlVariableFrequenz_7_2)
                                    ' This case writes exactly the same elements in the same order
                                    ' as PWMControlVariableFrequenz_7_1; only the cast type
                                    ' differs. A change to one layout has to be copied by hand to
                                    ' the other.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).piModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOutputFrequency", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdOutputFrequency)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbHighPresicionModeActive", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pbHighPresicionModeActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piBlockModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).piBlockModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV1V4SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).piDeadtimeV1V4SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV5SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).piDeadtimeV5SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV6SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).piDeadtimeV6SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piV5V6BlocktimeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).piV5V6BlocktimeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoControllerBlockValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdUoControllerBlockValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV5OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdV5OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV6OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdV6OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdIGBTGateOnResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdIGBTGateOnResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdIGBTGateOnResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdIGBTGateOffResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdIGBTGateOffResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdIGBTGateOffResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdUoMinValue)

                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piMco_Delta_I_CompInputMuxSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).piMco_Delta_I_CompInputMuxSelectedIndex)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMco_Delta_I_CompInputMuxSelectedItem", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).psMco_Delta_I_CompInputMuxSelectedItem.ToString)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV9V12SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).piDeadtimeV9V12SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIThrOn", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdDeltaIThrOn)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIThrOff", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdDeltaIThrOff)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV9V12", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdIGBTGateOnResistorV9V12)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV9V12", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).pdIGBTGateOffResistorV9V12)

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_2).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PWMControlVariableFrequenz_7_3
                                '---------------------------------------------------------------
                                '- piModeSelectedIndex
                                '- pdOutputFrequency
                                '- pbHighPresicionModeActive
                                '---------------------------------------------------------
                                '- piBlockModeSelectedIndex
                                '- piDeadtimeV1V4SelectedIndex
                                '- piDeadtimeV5SelectedIndex
                                '- piDeadtimeV6SelectedIndex
                                '- piV5V6BlocktimeSelectedIndex
                                '---------------------------------------------------------------
                                '- pdUoControllerBlockValue.Value
                                '- pdV5OnThreshold.Value
                                '- pdV6OnThreshold.Value
                                '- pdIGBTGateOnResistorV1V4
                                '- pdIGBTGateOnResistorV5.Value
                                '- pdIGBTGateOnResistorV6.Value
                                '- pdIGBTGateOffResistorV1V4.Value
                                '- pdIGBTGateOffResistorV5.Value
                                '- pdIGBTGateOffResistorV6.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PWMControlVariableFrequenz_7_3)
                                    ' This case matches 7_1 and 7_2 element for element. All three
                                    ' copies must stay in step for their files to read the same
                                    ' way.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).piModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOutputFrequency", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdOutputFrequency)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbHighPresicionModeActive", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pbHighPresicionModeActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piBlockModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).piBlockModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV1V4SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).piDeadtimeV1V4SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV5SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).piDeadtimeV5SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV6SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).piDeadtimeV6SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piV5V6BlocktimeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).piV5V6BlocktimeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoControllerBlockValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdUoControllerBlockValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV5OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdV5OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV6OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdV6OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdIGBTGateOnResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdIGBTGateOnResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdIGBTGateOnResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdIGBTGateOffResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdIGBTGateOffResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdIGBTGateOffResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdUoMinValue)

                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piMco_Delta_I_CompInputMuxSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).piMco_Delta_I_CompInputMuxSelectedIndex)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMco_Delta_I_CompInputMuxSelectedItem", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).psMco_Delta_I_CompInputMuxSelectedItem.ToString)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV9V12SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).piDeadtimeV9V12SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIThrOn", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdDeltaIThrOn)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIThrOff", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdDeltaIThrOff)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV9V12", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdIGBTGateOnResistorV9V12)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV9V12", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).pdIGBTGateOffResistorV9V12)

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_3).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'PWMControlVariableFrequenz_7_4
                                '---------------------------------------------------------------
                                '- piModeSelectedIndex
                                '- pdOutputFrequency
                                '- pbHighPresicionModeActive
                                '---------------------------------------------------------
                                '- piBlockModeSelectedIndex
                                '- piDeadtimeV1V4SelectedIndex
                                '- piDeadtimeV5V6SelectedIndex
                                '- piV5V6BlocktimeSelectedIndex
                                '---------------------------------------------------------------
                                '- pdUoControllerBlockValue.Value
                                '- pdV5OnThreshold.Value
                                '- pdV6OnThreshold.Value
                                '- pdIGBTGateOnResistorV1V4
                                '- pdIGBTGateOnResistorV5.Value
                                '- pdIGBTGateOnResistorV6.Value
                                '- pdIGBTGateOffResistorV1V4.Value
                                '- pdIGBTGateOffResistorV5.Value
                                '- pdIGBTGateOffResistorV6.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.PWMControlVariableFrequenz_7_4)
                                    ' With the differences described below, this case writes
                                    ' twenty-four values. It keeps the nineteen-value base, except
                                    ' that one combined V5V6 dead time replaces two, and it adds
                                    ' six of the seven extension values.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).piModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOutputFrequency", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdOutputFrequency)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbHighPresicionModeActive", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pbHighPresicionModeActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piBlockModeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).piBlockModeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV1V4SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).piDeadtimeV1V4SelectedIndex)
                                    ' Unlike the 7_1 to 7_3 variants, this one writes a single
                                    ' piDeadtimeV5V6SelectedIndex in place of separate V5 and V6
                                    ' dead times, and no piDeadtimeV9V12SelectedIndex. Files from
                                    ' the two layouts therefore have different element sets.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piDeadtimeV5V6SelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).piDeadtimeV5V6SelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piV5V6BlocktimeSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).piV5V6BlocktimeSelectedIndex)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoControllerBlockValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdUoControllerBlockValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV5OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdV5OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdV6OnThreshold", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdV6OnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdIGBTGateOnResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdIGBTGateOnResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdIGBTGateOnResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV1V4", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdIGBTGateOffResistorV1V4)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV5", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdIGBTGateOffResistorV5)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV6", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdIGBTGateOffResistorV6)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdUoMinValue)

                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piMco_Delta_I_CompInputMuxSelectedIndex", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).piMco_Delta_I_CompInputMuxSelectedIndex)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMco_Delta_I_CompInputMuxSelectedItem", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).psMco_Delta_I_CompInputMuxSelectedItem.ToString)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIThrOn", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdDeltaIThrOn)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIThrOff", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdDeltaIThrOff)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOnResistorV9V12", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdIGBTGateOnResistorV9V12)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdIGBTGateOffResistorV9V12", CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).pdIGBTGateOffResistorV9V12)

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.PWMControlVariableFrequenz_7_4).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'SlopeLimiterControl
                                '---------------------------------------------------------------
                                '- pdRampRiseTime_A.Value
                                '- pdRampRiseTime_B.Value
                                '- pdRampRiseTime_C.Value
                                '- pdRampRiseTime_D.Value
                                '- pdRampRiseTime_E.Value
                                '- pdThreshold_A.Value
                                '- pdThreshold_B.Value
                                '- pdThreshold_C.Value
                                '- pdThreshold_D.Value
                                '- piRiseTimeUnit_A
                                '- piRiseTimeUnit_B
                                '- piRiseTimeUnit_C
                                '- piRiseTimeUnit_D
                                '- piRiseTimeUnit_E

                                '- chk_SlopeLimiterValueOutLockActive
                                '- chkSlopeLimiterValueLock
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.SlopeLimiterControl)
                                    ' The slope limiter element holds nineteen values: five ramp
                                    ' rise times A to E, four thresholds A to D, five rise-time
                                    ' units, three flags and the two limits.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_A", CType(myControl, ACU_Controls.SlopeLimiterControl).pdRampRiseTime_A)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_B", CType(myControl, ACU_Controls.SlopeLimiterControl).pdRampRiseTime_B)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_C", CType(myControl, ACU_Controls.SlopeLimiterControl).pdRampRiseTime_C)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_D", CType(myControl, ACU_Controls.SlopeLimiterControl).pdRampRiseTime_D)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_E", CType(myControl, ACU_Controls.SlopeLimiterControl).pdRampRiseTime_E)
                                    ' There are four thresholds for five ramps. No threshold E is
                                    ' written.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThreshold_A", CType(myControl, ACU_Controls.SlopeLimiterControl).pdThreshold_A)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThreshold_B", CType(myControl, ACU_Controls.SlopeLimiterControl).pdThreshold_B)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThreshold_C", CType(myControl, ACU_Controls.SlopeLimiterControl).pdThreshold_C)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThreshold_D", CType(myControl, ACU_Controls.SlopeLimiterControl).pdThreshold_D)
                                    ' The units go through the Double writer like the times, one
                                    ' for each ramp A to E.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_A", CType(myControl, ACU_Controls.SlopeLimiterControl).piRiseTimeUnit_A)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_B", CType(myControl, ACU_Controls.SlopeLimiterControl).piRiseTimeUnit_B)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_C", CType(myControl, ACU_Controls.SlopeLimiterControl).piRiseTimeUnit_C)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_D", CType(myControl, ACU_Controls.SlopeLimiterControl).piRiseTimeUnit_D)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_E", CType(myControl, ACU_Controls.SlopeLimiterControl).piRiseTimeUnit_E)
                                    ' The file uses the names pbCurrentEqualSignalInactive and
                                    ' pbLockValue, not the chk_ names in the list above.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbCurrentEqualSignalInactive", CType(myControl, ACU_Controls.SlopeLimiterControl).pbCurrentEqualSignalInactive)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbLockValue", CType(myControl, ACU_Controls.SlopeLimiterControl).pbLockValue)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbchk_ExpertMode", CType(myControl, ACU_Controls.SlopeLimiterControl).pbchk_ExpertMode)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.SlopeLimiterControl).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.SlopeLimiterControl).pdUoMinValue)

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.SlopeLimiterControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'SlopeLimiterControl_7_1
                                '---------------------------------------------------------------
                                '- PL_SL_RTSet1[NrSL] Value
                                '- PL_SL_RTSet2[NrSL] Value
                                '- PL_SL_RTSet3[NrSL] Value
                                '- PL_SL_RTSet4[NrSL] Value
                                '- PL_SL_RTSet5[NrSL] Value
                                '
                                '- PL_SL_ThrSet1[NrSL] Value
                                '- PL_SL_ThrSet2[NrSL] Value
                                '- PL_SL_ThrSet3[NrSL] Value
                                '- PL_SL_ThrSet4[NrSL] Value
                                '
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.SlopeLimiterControl_7_1)
                                    ' The 7_1 slope limiter writes the same fourteen timing values
                                    ' as SlopeLimiterControl, under the same element names, even
                                    ' though the list above gives other names for them.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_A", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdRampRiseTime_A)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_B", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdRampRiseTime_B)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_C", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdRampRiseTime_C)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_D", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdRampRiseTime_D)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRampRiseTime_E", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdRampRiseTime_E)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThreshold_A", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdThreshold_A)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThreshold_B", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdThreshold_B)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThreshold_C", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdThreshold_C)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThreshold_D", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdThreshold_D)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_A", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).piRiseTimeUnit_A)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_B", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).piRiseTimeUnit_B)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_C", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).piRiseTimeUnit_C)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_D", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).piRiseTimeUnit_D)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("piRiseTimeUnit_E", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).piRiseTimeUnit_E)
                                    ' Compared with SlopeLimiterControl, this variant writes no
                                    ' pbCurrentEqualSignalInactive and no pbLockValue.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbchk_ExpertMode", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pbchk_ExpertMode)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).pdUoMinValue)

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.SlopeLimiterControl_7_1).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'StaticConverterControl
                                '---------------------------------------------------------------
                                '- 6x Phase_Shift_Src_Itnl
                                '- 2x Phase_Shift
                                '- pudControllerBlockValue.Value
                                '- rear_endposition.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.StaticConverterControl)
                                    ' The static converter saves twelve values: nine shift values,
                                    ' the controller block value, the rear end position and one
                                    ' flag. The element names differ from the list above.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    ' The two global system shifts come first. The per-phase
                                    ' shifts L1 to L3 follow, for system 1 and then for system 2,
                                    ' and the overall global shift comes last.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plGlobal_System_1_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plGlobal_System_1_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plGlobal_System_2_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plGlobal_System_2_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plL1_System_1_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plL1_System_1_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plL2_System_1_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plL2_System_1_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plL3_System_1_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plL3_System_1_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plL1_System_2_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plL1_System_2_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plL2_System_2_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plL2_System_2_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plL3_System_2_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plL3_System_2_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("plGlobal_ShiftValue", CType(myControl, ACU_Controls.StaticConverterControl).plGlobal_ShiftValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdControllerBlockValue", CType(myControl, ACU_Controls.StaticConverterControl).pdControllerBlockValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdRearEndpos", CType(myControl, ACU_Controls.StaticConverterControl).pdRearEndpos)
                                    ' pbSyncEdgeMux is written even though the list above does not
                                    ' name it.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbSyncEdgeMux", CType(myControl, ACU_Controls.StaticConverterControl).pbSyncEdgeMux)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.StaticConverterControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'TresholdComparatorControl
                                '---------------------------------------------------------------
                                '- pdComparatorOnThreshold.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.TreshholdComparatorControl)
                                    ' The threshold comparator saves its activation flag and only
                                    ' an on threshold. Unlike ComparatorControl, it writes no off
                                    ' threshold.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbchk_ComparatorActivated", CType(myControl, ACU_Controls.TreshholdComparatorControl).pbchk_ComparatorActivated)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdComparatorOnThreshold", CType(myControl, ACU_Controls.TreshholdComparatorControl).pdComparatorOnThreshold)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.TreshholdComparatorControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'TS1MU1SetValGenControl
                                '---------------------------------------------------------------
                                '- pd_Val_dId_ComparatorOnThreshold
                                '- pd_Val_dId_ComparatorOffThreshold
                                '- ps_Val_dId_OnThrLabelText
                                '- ps_Val_dId_OffThrLabelText
                                '
                                '- pd_Val_ActId_ComparatorOnThreshold
                                '- pd_Val_ActId_ComparatorOffThreshold
                                '- ps_Val_ActId_OnThrLabelText
                                '- ps_Val_ActId_OffThrLabelText
                                '
                                '- pi_mco_Val2Sample_SelectedIndex 
                                '- ps_mco_Val2Sample_SelectedItem  
                                '
                                '- pi_mco_FSPSetValueSel_SelectedIndex 
                                '- ps_mco_FSPSetValueSel_SelectedItem  
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.TS1MU1SetValGenControl)
                                    ' The element names are the ones in the code: pdDeltaI... and
                                    ' pdActVal_I... for the two comparators, not the pd_Val_ names
                                    ' in the list above.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIComparatorOnThreshold", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).pdDeltaIComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeltaIComparatorOffThreshold", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).pdDeltaIComparatorOffThreshold)
                                    ' The label texts are saved with the STRING writer next to
                                    ' their thresholds, so this element holds display text as well
                                    ' as numbers.
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psDeltaIOnThrLabelText", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).psDeltaIOnThrLabelText)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psDeltaIOffThrLabelText", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).psDeltaIOffThrLabelText)

                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdActVal_IComparatorOnThreshold", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).pdActVal_IComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdActVal_IComparatorOffThreshold", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).pdActVal_IComparatorOffThreshold)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psActVal_IOnThrLabelText", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).psActVal_IOnThrLabelText)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psActVal_IOffThrLabelText", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).psActVal_IOffThrLabelText)

                                    ' Each selector is saved as index then item text. The index
                                    ' goes through the Double writer, and the item text is taken
                                    ' with ToString without testing the index.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pi_mco_Val2Sample_SelectedIndex", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).pi_mco_Val2Sample_SelectedIndex)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("ps_mco_Val2Sample_SelectedItem", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).ps_mco_Val2Sample_SelectedItem.ToString)

                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pi_mco_FSPSetValueSel_SelectedIndex", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).pi_mco_FSPSetValueSel_SelectedIndex)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("ps_mco_FSPSetValueSel_SelectedItem", CType(myControl, ACU_Controls.TS1MU1SetValGenControl).ps_mco_FSPSetValueSel_SelectedItem.ToString)

                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.TS1MU1SetValGenControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'UdCorrectionControl
                                '---------------------------------------------------------------
                                '- pdUdModuleValue.Value
                                '- pdUdNominalValue.Value
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                '- pbUdCorrectionActive
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.UdCorrectionControl)
                                    ' Five values are saved: pdUdModuleValue, pdUdNominalValue,
                                    ' the two limits and the active flag, with the flag last.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUdModuleValue", CType(myControl, ACU_Controls.UdCorrectionControl).pdUdModuleValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUdNominalValue", CType(myControl, ACU_Controls.UdCorrectionControl).pdUdNominalValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.UdCorrectionControl).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.UdCorrectionControl).pdUoMinValue)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbUdCorrectionActive", CType(myControl, ACU_Controls.UdCorrectionControl).pbUdCorrectionActive)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.UdCorrectionControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                '7.1
                                Case GetType(ACU_Controls.USI2RAM_Bridge)
                                    ' The bridge element holds two text values, one for columns
                                    ' and one for data, rather than a nested table.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    Dim _DataTable As DataTable = CType(myControl, ACU_Controls.USI2RAM_Bridge).plstDataTable
                                    ' Both strings are passed with String.Empty as the third
                                    ' argument. No other STRING writer call in the top-level cases
                                    ' passes one.
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psDataTableColumns", CType(myControl, ACU_Controls.USI2RAM_Bridge).psDataTableColumns, String.Empty)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psDataTableData", CType(myControl, ACU_Controls.USI2RAM_Bridge).psDataTableData, String.Empty)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.USI2RAM_Bridge).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                '7.1
                                Case GetType(ACU_Controls.ValueControl)
                                    ' Only pdExternalValue is saved for this control.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdExternalValue", CType(myControl, ACU_Controls.ValueControl).pdExternalValue)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.ValueControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'WaterMeasurementControl
                                '---------------------------------------------------------------
                                '- piWaterFlowMeterType
                                '- pdPulsesPerLiter
                                '- pdMaxWaterFlowThreshold
                                '- pdMinWaterFlowThreshold
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.WaterMeasurementControl)
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_INT____ValueIntoXMLFile("piWaterFlowMeterType", CType(myControl, ACU_Controls.WaterMeasurementControl).piWaterFlowMeterType)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPulsesPerLiter", CType(myControl, ACU_Controls.WaterMeasurementControl).pdPulsesPerLiter)
                                    ' The minimum threshold is written before the maximum, the
                                    ' reverse of the list in the comment above. The file follows
                                    ' the code.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdMinWaterFlowThreshold", CType(myControl, ACU_Controls.WaterMeasurementControl).pdMinWaterFlowThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdMaxWaterFlowThreshold", CType(myControl, ACU_Controls.WaterMeasurementControl).pdMaxWaterFlowThreshold)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.WaterMeasurementControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'WaterMeasurementControl_7_0
                                '---------------------------------------------------------------
                                '- piWaterFlowMeterType
                                '- pdPulsesPerLiter
                                '- pdFlowRate_LitersPerMin_MinVal
                                '- pdFlowRate_LitersPerMin_MaxVal
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.WaterMeasurementControl_7_0)
                                    ' The 7_0 variant keeps the meter type and the pulses per
                                    ' liter, but saves the flow-rate limits under new element
                                    ' names, minimum first.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_INT____ValueIntoXMLFile("piWaterFlowMeterType", CType(myControl, ACU_Controls.WaterMeasurementControl_7_0).piWaterFlowMeterType)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPulsesPerLiter", CType(myControl, ACU_Controls.WaterMeasurementControl_7_0).pdPulsesPerLiter)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdFlowRate_LitersPerMin_MinVal", CType(myControl, ACU_Controls.WaterMeasurementControl_7_0).pdFlowRate_LitersPerMin_MinVal)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdFlowRate_LitersPerMin_MaxVal", CType(myControl, ACU_Controls.WaterMeasurementControl_7_0).pdFlowRate_LitersPerMin_MaxVal)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.WaterMeasurementControl_7_0).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'WaterValveControl
                                '---------------------------------------------------------------
                                '- pciHysteresis.Value
                                '- pciMotorStartValue.Value
                                '
                                '- chk_PWMModeActive
                                '- pdUoMaxValue.Value
                                '- pdUoMinValue.Value
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.WaterValveControl)
                                    ' The element names here are pdHysteresis and
                                    ' pdMotorStartValue, not the pci names in the list above.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdHysteresis", CType(myControl, ACU_Controls.WaterValveControl).pdHysteresis)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdMotorStartValue", CType(myControl, ACU_Controls.WaterValveControl).pdMotorStartValue)
                                    ' pbOut2_Mode is saved before the PWM mode flag, although the
                                    ' list above does not name it.
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbOut2_Mode", CType(myControl, ACU_Controls.WaterValveControl).pbOut2_Mode)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbPWMModeActive", CType(myControl, ACU_Controls.WaterValveControl).pbPWMModeActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMaxValue", CType(myControl, ACU_Controls.WaterValveControl).pdUoMaxValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdUoMinValue", CType(myControl, ACU_Controls.WaterValveControl).pdUoMinValue)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.WaterValveControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'ZFC_PWM_Control
                                '---------------------------------------------------------------
                                '- pbPWM_Enable
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.ZFC_PWM_Control)
                                    ' The ZFC PWM element writes four flags first and then ten
                                    ' Double values, ending with four correction factors.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbPWM_Enable", CType(myControl, ACU_Controls.ZFC_PWM_Control).pbPWM_Enable)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pb_chk_WalterPWM_Enable", CType(myControl, ACU_Controls.ZFC_PWM_Control).pb_chk_WalterPWM_Enable)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbSoftSwitching", CType(myControl, ACU_Controls.ZFC_PWM_Control).pbSoftSwitching)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbTrParallel", CType(myControl, ACU_Controls.ZFC_PWM_Control).pbTrParallel)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPWM_OnTime", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdPWM_OnTime)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdDeadTime", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdDeadTime)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdWalterPWM_Thrs", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdWalterPWM_Thrs)
                                    ' The two soft-switch on thresholds come before the single off
                                    ' threshold.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdSoftSwitchOnTr_1", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdSoftSwitchOnTr_1)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdSoftSwitchOnTr_2", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdSoftSwitchOnTr_2)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdSoftSwitchOffTr", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdSoftSwitchOffTr)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCorrFactor_1", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdCorrFactor_1)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCorrFactor_2", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdCorrFactor_2)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCorrFactor_3", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdCorrFactor_3)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdCorrFactor_4", CType(myControl, ACU_Controls.ZFC_PWM_Control).pdCorrFactor_4)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.ZFC_PWM_Control).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'ZFCCmdGenControl
                                '---------------------------------------------------------------
                                '--Sondergeräte SLIV
                                '- chk_ZFCCmdGenComparatorSetValSL 
                                '- ud_ZFCCmdGenComparatorSetValSL_ActivateThr.Value    
                                '- ud_ZFCCmdGenComparatorSetValSL_DeactivateThr.Value  
                                '
                                '- chk_ZFCCmdGenComparatorActualValSL
                                '- ud_ZFCCmdGenComparatorActualValSL_ActivateThr.Value 
                                '- ud_ZFCCmdGenComparatorActualValSL_DeactivateThr.Value 
                                '
                                '- OE_RE_DelayValue
                                '- OE_FE_DelayValue  
                                '- ThyFir_RE_DelayValue
                                '- ThyFir_FE_DelayValue
                                '--------------------------------------------------------
                                '- pi_mco_CmdGenInpu1tSel_SelectedIndex  
                                '- ps_mco_CmdGenInpu1tSel_SelectedItem   
                                '- pi_mco_CmdGenInpu2tSel_SelectedIndex 
                                '- ps_mco_CmdGenInpu2tSel_SelectedItem 
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.ZFCCmdGenControl)
                                    ' The command generator saves fourteen values: two comparator
                                    ' groups of three, four delay values and two input selectors.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbSetValSLComparatorActive", CType(myControl, ACU_Controls.ZFCCmdGenControl).pbSetValSLComparatorActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdSetValSLComparatorOnThreshold", CType(myControl, ACU_Controls.ZFCCmdGenControl).pdSetValSLComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdSetValSLComparatorOffThreshold", CType(myControl, ACU_Controls.ZFCCmdGenControl).pdSetValSLComparatorOffThreshold)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbActValComparatorActive", CType(myControl, ACU_Controls.ZFCCmdGenControl).pbActValComparatorActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdActValComparatorOnThreshold", CType(myControl, ACU_Controls.ZFCCmdGenControl).pdActValComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdActValComparatorOffThreshold", CType(myControl, ACU_Controls.ZFCCmdGenControl).pdActValComparatorOffThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOE_RE_DelayValue", CType(myControl, ACU_Controls.ZFCCmdGenControl).pdOE_RE_DelayValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOE_FE_DelayValue", CType(myControl, ACU_Controls.ZFCCmdGenControl).pdOE_FE_DelayValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThyFir_RE_DelayValue", CType(myControl, ACU_Controls.ZFCCmdGenControl).pdThyFir_RE_DelayValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThyFir_FE_DelayValue", CType(myControl, ACU_Controls.ZFCCmdGenControl).pdThyFir_FE_DelayValue)
                                    ' The selector element names keep the spelling Inpu1t and
                                    ' Inpu2t as written. The item text is taken with ToString
                                    ' without an index test.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pi_mco_CmdGenInpu1tSel_SelectedIndex", CType(myControl, ACU_Controls.ZFCCmdGenControl).pi_mco_CmdGenInpu1tSel_SelectedIndex)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("ps_mco_CmdGenInpu1tSel_SelectedItem", CType(myControl, ACU_Controls.ZFCCmdGenControl).ps_mco_CmdGenInpu1tSel_SelectedItem.ToString)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pi_mco_CmdGenInpu2tSel_SelectedIndex", CType(myControl, ACU_Controls.ZFCCmdGenControl).pi_mco_CmdGenInpu2tSel_SelectedIndex)
                                    mod_XMLHandling_Write_STRING_ValueIntoXMLFile("ps_mco_CmdGenInpu2tSel_SelectedItem", CType(myControl, ACU_Controls.ZFCCmdGenControl).ps_mco_CmdGenInpu2tSel_SelectedItem.ToString)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.ZFCCmdGenControl).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'ZFCCmdGenControl_7_1
                                '---------------------------------------------------------------
                                '--Sondergeräte SLIV
                                '- chk_ZFCCmdGenComparatorSetValSL 
                                '- ud_ZFCCmdGenComparatorSetValSL_ActivateThr.Value    
                                '- ud_ZFCCmdGenComparatorSetValSL_DeactivateThr.Value  
                                '
                                '- chk_ZFCCmdGenComparatorActualValSL
                                '- ud_ZFCCmdGenComparatorActualValSL_ActivateThr.Value 
                                '- ud_ZFCCmdGenComparatorActualValSL_DeactivateThr.Value 
                                '
                                '- OE_RE_DelayValue
                                '- OE_FE_DelayValue  
                                '- ThyFir_RE_DelayValue
                                '- ThyFir_FE_DelayValue
                                '---------------------------------------------------------------
                                Case GetType(ACU_Controls.ZFCCmdGenControl_7_1)
                                    ' The 7_1 command generator writes the first ten values of
                                    ' ZFCCmdGenControl in the same order and adds no input
                                    ' selectors.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbSetValSLComparatorActive", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pbSetValSLComparatorActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdSetValSLComparatorOnThreshold", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pdSetValSLComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdSetValSLComparatorOffThreshold", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pdSetValSLComparatorOffThreshold)
                                    mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbActValComparatorActive", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pbActValComparatorActive)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdActValComparatorOnThreshold", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pdActValComparatorOnThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdActValComparatorOffThreshold", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pdActValComparatorOffThreshold)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOE_RE_DelayValue", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pdOE_RE_DelayValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdOE_FE_DelayValue", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pdOE_FE_DelayValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThyFir_RE_DelayValue", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pdThyFir_RE_DelayValue)
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdThyFir_FE_DelayValue", CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).pdThyFir_FE_DelayValue)
                                    .WriteEndElement()
                                    CType(myControl, ACU_Controls.ZFCCmdGenControl_7_1).ChangeAllFieldBackColorsToUnchangedFieldContent()

                                'User controls with their own sub controls
                                Case GetType(uc_ADCCalibration),
                                     GetType(uc_ADCCalibration_16Bits),
                                     GetType(uc_ADCCalibration_24Bits),
                                     GetType(uc_DataLogger),
                                     GetType(uc_DataStorage),
                                     GetType(uc_intFunctionGenerator),
                                     GetType(uc_MFUConfigurationDiagnosis),
                                     GetType(uc_MFUintScope),
                                     GetType(uc_MFUintScope_4ch),
                                     GetType(uc_MFULogbook),
                                     GetType(uc_MFUPSUData),
                                     GetType(uc_MFURemoteControl),
                                     GetType(uc_MFUUSIHighSpeedConfiguration),
                                     GetType(uc_SerialCom_2x),
                                     GetType(uc_SerialCom_4x),
                                     GetType(uc_SPI_IO_Extension_Module_00_00),
                                     GetType(uc_SPI_ADC_Module_03_00)

                                    ' These user controls get a container element named with
                                    ' myControl.Name alone, without the "Control_" prefix used
                                    ' everywhere else. Their direct children are written inside
                                    ' it. Controls nested deeper are not visited, and child types
                                    ' not tested below are skipped.
                                    .WriteStartElement(myControl.Name)
                                    ' Only direct children are visited, in the user control's
                                    ' Controls order. For an extension module on an SPI hub
                                    ' channel page, SetChildIndex set that order earlier in this
                                    ' same pass.
                                    For Each c1 As System.Windows.Forms.Control In myControl.Controls
                                        ' These child tests use TypeOf, which also matches derived
                                        ' classes, unlike the exact type match of the outer Select
                                        ' Case. A child whose class passes more than one test is
                                        ' handled by the first branch in this ElseIf chain.
                                        If TypeOf (c1) Is System.Windows.Forms.CheckBox Then
                                            ' The name is lower-cased before the test, so
                                            ' "liveview" matches in any casing.
                                            If (Not CType(c1, CheckBox).Name.ToLower.Contains("liveview")) Then
                                                ' The wrapper element and the value inside it both
                                                ' use the check box's Name. The wrapper adds the
                                                ' Control_ prefix, so a box named chk_A gives
                                                ' Control_chk_A around an element chk_A.
                                                .WriteStartElement("Control_" & c1.Name)
                                                ' Check boxes inside user controls keep their back
                                                ' colour after writing, while text boxes and combo
                                                ' boxes there are recoloured.
                                                mod_XMLHandling_Write_BOOL___ValueIntoXMLFile(c1.Name, CType(c1, System.Windows.Forms.CheckBox).Checked)
                                                .WriteEndElement()
                                            End If
                                        ElseIf TypeOf (c1) Is System.Windows.Forms.TextBox Then
                                            ' An empty text box writes no element and keeps its
                                            ' back colour, so the file holds no value for it.
                                            If CType(c1, TextBox).Text.Length >= 1 Then
                                                .WriteStartElement("Control_" & c1.Name)
                                                ' The text is written with WriteElementString, which
                                                ' escapes it, and the inner element is named after
                                                ' the text box itself.
                                                .WriteElementString(c1.Name, CType(c1, System.Windows.Forms.TextBox).Text)
                                                .WriteEndElement()
                                                c1.BackColor = ProjectWideConstants.cColorBackUnchanged
                                            End If
                                        ElseIf TypeOf (c1) Is System.Windows.Forms.ComboBox Then
                                            ' A combo box always gets an element, even when
                                            ' nothing is selected.
                                            .WriteStartElement("Control_" & c1.Name)
                                            ' SelectedIndex is -1 when nothing is selected, and
                                            ' SelectedItem is then Nothing. CStr turns strings and
                                            ' primitive values into text. An item of any other
                                            ' class makes CStr throw InvalidCastException.
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile(c1.Name, CType(c1, System.Windows.Forms.ComboBox).SelectedIndex, CStr(CType(c1, System.Windows.Forms.ComboBox).SelectedItem))
                                            .WriteEndElement()
                                            ' The combo box is recoloured even with no selection,
                                            ' because the reset does not depend on the index.
                                            c1.BackColor = ProjectWideConstants.cColorBackUnchanged
                                        ElseIf TypeOf (c1) Is MuxControl Then
                                            ' The nested MuxControl is saved with the same three
                                            ' values and the same -1 guard as a top-level
                                            ' MuxControl.
                                            .WriteStartElement("Control_" & c1.Name)
                                            mod_XMLHandling_Write_INT____ValueIntoXMLFile("piMuxSelectedIndex", CType(c1, MuxControl).piMuxSelectedIndex)
                                            If (CType(c1, ACU_Controls.MuxControl).piMuxSelectedIndex >= 0) Then
                                                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMuxSelectedItem", CType(c1, ACU_Controls.MuxControl).psMuxSelectedItem.ToString)
                                            Else
                                                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMuxSelectedItem", "")
                                            End If
                                            mod_XMLHandling_Write_BOOL___ValueIntoXMLFile("pbInvertedOutput", CType(c1, ACU_Controls.MuxControl).pbInvertedOutput)
                                            .WriteEndElement()
                                            CType(c1, MuxControl).ChangeAllFieldBackColorsToUnchangedFieldContent()
                                        ElseIf TypeOf (c1) Is ACU_Controls.WaterMeasurementControl_7_0 Then
                                            ' The nested WaterMeasurementControl_7_0 matches the
                                            ' top-level case element for element, so a change to
                                            ' one must be made in both.
                                            .WriteStartElement("Control_" & c1.Name)
                                            mod_XMLHandling_Write_INT____ValueIntoXMLFile("piWaterFlowMeterType", CType(c1, ACU_Controls.WaterMeasurementControl_7_0).piWaterFlowMeterType)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdPulsesPerLiter", CType(c1, ACU_Controls.WaterMeasurementControl_7_0).pdPulsesPerLiter)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdFlowRate_LitersPerMin_MinVal", CType(c1, ACU_Controls.WaterMeasurementControl_7_0).pdFlowRate_LitersPerMin_MinVal)
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdFlowRate_LitersPerMin_MaxVal", CType(c1, ACU_Controls.WaterMeasurementControl_7_0).pdFlowRate_LitersPerMin_MaxVal)
                                            .WriteEndElement()
                                            CType(c1, ACU_Controls.WaterMeasurementControl_7_0).ChangeAllFieldBackColorsToUnchangedFieldContent()
                                        ElseIf TypeOf (c1) Is ACU_Controls.SerialCom Then
                                            ' A serial channel saves its send selector and then
                                            ' its receive selector, each as index then text with a
                                            ' -1 guard, followed by the bit length.
                                            .WriteStartElement("Control_" & c1.Name)
                                            mod_XMLHandling_Write_INT____ValueIntoXMLFile("piMco_SerialComSendMuxSelectedIndex", CType(c1, ACU_Controls.SerialCom).piMco_SerialComSendMuxSelectedIndex)
                                            If (CType(c1, ACU_Controls.SerialCom).piMco_SerialComSendMuxSelectedIndex >= 0) Then
                                                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMco_SerialComSendMuxSelectedItem", CType(c1, ACU_Controls.SerialCom).psMco_SerialComSendMuxSelectedItem.ToString)
                                            Else
                                                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMco_SerialComSendMuxSelectedItem", "")
                                            End If
                                            mod_XMLHandling_Write_INT____ValueIntoXMLFile("piMco_SerialComRcvdMuxSelectedIndex", CType(c1, ACU_Controls.SerialCom).piMco_SerialComRcvdMuxSelectedIndex)
                                            If (CType(c1, ACU_Controls.SerialCom).piMco_SerialComRcvdMuxSelectedIndex >= 0) Then
                                                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMco_SerialComRcvdMuxSelectedItem", CType(c1, ACU_Controls.SerialCom).psMco_SerialComRcvdMuxSelectedItem.ToString)
                                            Else
                                                mod_XMLHandling_Write_STRING_ValueIntoXMLFile("psMco_SerialComRcvdMuxSelectedItem", "")
                                            End If
                                            mod_XMLHandling_Write_DBL____ValueIntoXMLFile("pdtbo_BitLength", CType(c1, ACU_Controls.SerialCom).pdtbo_BitLength)
                                            .WriteEndElement()
                                            CType(c1, ACU_Controls.SerialCom).ChangeAllFieldBackColorsToUnchangedFieldContent()
                                        End If
                                    Next

                                    'things below here will be stored one level higher
                                    .WriteEndElement()

                                ' Three kinds of top-level check boxes are left out. The first is
                                ' the one whose name equals chk_PSURemoteControlViaPCAAndUSB,
                                ' compared ignoring case. The second is any whose name contains
                                ' "liveview" in any casing. The third is the one named exactly
                                ' chk_StartStopInternalScope, compared case-sensitively. With And,
                                ' all three tests are evaluated every time.
                                Case GetType(System.Windows.Forms.CheckBox)
                                    'LiveView-Checkboxes shall not be stored, as there is no function linked to the event (No triggering reason)
                                    If (String.Compare(CType(myControl, CheckBox).Name, "chk_PSURemoteControlViaPCAAndUSB", True) <> 0) And
                                       (Not CType(myControl, CheckBox).Name.ToLower.Contains("liveview")) And
                                       (CType(myControl, CheckBox).Name <> "chk_StartStopInternalScope") Then
                                        ' A check box that passes all three name tests gets an
                                        ' element. Its back colour is not changed afterwards,
                                        ' unlike top-level combo boxes and text boxes.
                                        .WriteStartElement("Control_" & myControl.Name)
                                        ' The inner element is named after the check box itself,
                                        ' so the file shows Control_ plus the name around an
                                        ' element with the bare name.
                                        mod_XMLHandling_Write_BOOL___ValueIntoXMLFile(myControl.Name, CType(myControl, CheckBox).Checked)
                                        .WriteEndElement()
                                    End If

                                Case GetType(System.Windows.Forms.ComboBox)
                                    ' A top-level combo box is always written, whatever its
                                    ' selection, and is then recoloured.
                                    .WriteStartElement("Control_" & myControl.Name)
                                    ' The same -1 and CStr rules as for combo boxes inside the
                                    ' user controls apply here.
                                    mod_XMLHandling_Write_DBL____ValueIntoXMLFile(myControl.Name, CType(myControl, System.Windows.Forms.ComboBox).SelectedIndex, CStr(CType(myControl, System.Windows.Forms.ComboBox).SelectedItem))
                                    .WriteEndElement()
                                    myControl.BackColor = ProjectWideConstants.cColorBackUnchanged

                                Case GetType(System.Windows.Forms.TextBox)
                                    ' Only non-empty text is written. An empty text box leaves no
                                    ' element and keeps its back colour.
                                    If CType(myControl, System.Windows.Forms.TextBox).Text.Length >= 1 Then
                                        ' The element pair is named after the text box: the outer
                                        ' one with the Control_ prefix and the inner one without
                                        ' it.
                                        .WriteStartElement("Control_" & myControl.Name)
                                        .WriteElementString(myControl.Name, CType(myControl, System.Windows.Forms.TextBox).Text)
                                        .WriteEndElement()
                                        myControl.BackColor = ProjectWideConstants.cColorBackUnchanged
                                    End If

                            End Select
                        Next

                        ' This closes the TabPage element. Every tab page gets one, even when none
                        ' of its controls is saved.
                        .WriteEndElement()

                    Next

                    Ctrl = tabctl

                End If
            Next

            ' This closes the module element opened at the start. An exception anywhere between
            ' leaves this and any inner elements open in the caller's writer.
            .WriteEndElement()

        End With

    End Sub


#End Region
End Module
End Namespace
