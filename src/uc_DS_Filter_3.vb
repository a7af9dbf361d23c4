' Shows four channels of four-hex-digit samples in a grid and exports them to a CSV file. A caller
' passes channel labels through lst_sLabeling and then raw lines through lst_sMeassuredValues. The
' second call parses the lines into four per-channel lists, rebuilds the shared DataTable with the
' labels as column names, and binds it to the grid. The labels must be set before data arrives,
' because building the table reads four of them. The export button writes the same lists, so it
' reflects the latest data passed in.
Imports System.IO

Namespace Power_Config_Advanced
Partial Class uc_DS_Filter_3
    Implements uc_DataStorage.Ilst_sMeassuredValues,
        uc_DataStorage.Ilst_sLabeling

    ''' <summary>
    ''' Parsing comes first so that dt is filled before PopulateDataGridView styles the grid columns
    ''' created from it.
    ''' </summary>
    Public Sub lst_sMeassuredValues(
        lst As List(Of String)) Implements uc_DataStorage.Ilst_sMeassuredValues.lst_sMeassuredValues

        PrepareData(lst)
        PopulateDataGridView()

    End Sub

    Public Sub lst_sLabeling(
        lst As List(Of String)) Implements uc_DataStorage.Ilst_sLabeling.lst_sLabeling
        ' Keeps a reference to the caller's list, not a copy, so later changes by the caller show
        ' up in the next table build and export. It needs at least four entries.
        lst_Labeling = lst
    End Sub

    Friend Sub New()
        'This call is required by designer
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Position is set directly and the Load handler is invoked by hand, so the control is brought
    ''' to the front at construction; the Load event runs the handler again when the control loads.
    ''' </summary>
    Friend Sub New(iconstructorPosLeft As Integer,
            iconstructorPosTop As Integer)

        'This call is required by designer
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me.Left = iconstructorPosLeft
        Me.Top = iconstructorPosTop

        LoadThisUserControl_Load(Me, System.EventArgs.Empty)

    End Sub
    Private Sub LoadThisUserControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Bring this UC to the front
        Me.BringToFront()
    End Sub

#Region "Variables"

#Region "uc_Variables"

    ''' <summary>
    ''' Empty until lst_sLabeling is called; InitDataTable and the export read indexes 0 to 3.
    ''' </summary>
    Private lst_Labeling As New List(Of String)
    ''' <summary>
    ''' Holds one list per channel at index 0 to 3. The lists are reused and cleared on every
    ''' PrepareData call, so each call replaces the data rather than appending to it.
    ''' </summary>
    Private lst_lMeassuredValuesCH() As List(Of Long) = {New List(Of Long), New List(Of Long), New List(Of Long), New List(Of Long)}
    ''' <summary>
    ''' A single table instance, cleared and rebuilt for each data set and kept as the grid's
    ''' DataSource.
    ''' </summary>
    Private dt As New DataTable

#End Region

#End Region

    Public Structure TmyCount
        Public dItem As Double
        Public iNmbOfItems As Integer
    End Structure

    Private Sub PrepareData(lst As List(Of String))

        Dim lMeassuredValue As Long

        Dim bIsItCHx(3) As Boolean

        bIsItCHx(0) = False      'CH 1
        bIsItCHx(1) = False      'CH 2
        bIsItCHx(2) = False      'CH 3
        bIsItCHx(3) = False      'CH 4

        '---------------------------------------------------------------------------------------------------
        '   Initialize data Datagrid
        '---------------------------------------------------------------------------------------------------
        InitDataTable()

        '---------------------------------------------------------------------------------------------------
        '   Clear the lists
        '---------------------------------------------------------------------------------------------------
        For iIndex As Integer = 0 To lst_lMeassuredValuesCH.Count - 1
            lst_lMeassuredValuesCH(iIndex).Clear()
        Next

        '---------------------------------------------------------------------------------------------------
        '   Now fill the lists
        '---------------------------------------------------------------------------------------------------
        For Each sSingleLine In lst

            ' Lines alternate: the first, third and later odd lines fill channels 0 and 1, and the
            ' second, fourth and later even lines fill channels 2 and 3. Each line needs at least
            ' eight hex characters, read as two four-digit values from 0 to 65535. For example,
            ' 00FF1A2B gives 255 and 6699, and a following 7FFF0001 gives 32767 and 1 for channels
            ' 2 and 3.
            If Not bIsItCHx(0) Then     'CH1
                bIsItCHx(0) = True

                lMeassuredValue = Convert.ToInt64(sSingleLine.Substring(0, 4), 16)
                lst_lMeassuredValuesCH(0).Add(lMeassuredValue)

                lMeassuredValue = Convert.ToInt64(sSingleLine.Substring(4, 4), 16)
                lst_lMeassuredValuesCH(1).Add(lMeassuredValue)

            Else                                                            'CH2
                bIsItCHx(0) = False

                lMeassuredValue = Convert.ToInt64(sSingleLine.Substring(0, 4), 16)
                lst_lMeassuredValuesCH(2).Add(lMeassuredValue)

                lMeassuredValue = Convert.ToInt64(sSingleLine.Substring(4, 4), 16)
                lst_lMeassuredValuesCH(3).Add(lMeassuredValue)

            End If

        Next

        '---------------------------------------------------------------------------------------------------
        '   Now fill the datatable
        '---------------------------------------------------------------------------------------------------
        For iIndex As Integer = 0 To lst_lMeassuredValuesCH(0).Count - 1

            ' The row count comes from channel 0, so channels 2 and 3 must be as long, which holds
            ' when lst has an even number of lines; Nr. is the 0-based pair index.
            dt.Rows.Add(New Object() {
                        iIndex,
                        lst_lMeassuredValuesCH(0)(iIndex),
                        lst_lMeassuredValuesCH(1)(iIndex),
                        lst_lMeassuredValuesCH(2)(iIndex),
                        lst_lMeassuredValuesCH(3)(iIndex)
                        }
                         )
        Next


    End Sub

    ''' <summary>
    ''' Columns are rebuilt from the current labels each time, so a label change takes effect with
    ''' the next data set. DataTable rejects duplicate column names, so the four labels must differ
    ''' from each other and from Nr.
    ''' </summary>
    Private Sub InitDataTable()
        dt.Columns.Clear()
        dt.Rows.Clear()
        dt.Columns.Add("Nr.", GetType(Integer))
        dt.Columns.Add(lst_Labeling(0), GetType(Long))
        dt.Columns.Add(lst_Labeling(1), GetType(Long))
        dt.Columns.Add(lst_Labeling(2), GetType(Long))
        dt.Columns.Add(lst_Labeling(3), GetType(Long))
    End Sub

    Private Sub PopulateDataGridView()
        With dgv
            .DataSource = dt

            ' Indexes 0 to 4 rely on the grid having created one column per table column when dt
            ' was bound.
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Format X shows each Long as upper-case hex without padding, e.g. 6699 as 1A2B and
            ' 255 as FF; the Nr. column stays decimal.
            .Columns(1).DefaultCellStyle.Format = "X"
            .Columns(2).DefaultCellStyle.Format = "X"
            .Columns(3).DefaultCellStyle.Format = "X"
            .Columns(4).DefaultCellStyle.Format = "X"

        End With

    End Sub

    Private Sub btn_WriteMeasuredValuesIntoCSVFile_Click(sender As Object, e As EventArgs) Handles btn_WriteMeasuredValuesIntoCSVFile.Click


        Dim saveFileDialog As New SaveFileDialog

        Dim writer As StreamWriter = Nothing
        Dim iIndex As Integer

        Try

            '####################################################################
            '   Check if default folder exists
            '####################################################################
            If ProjectWideVariables.sDataStorageValuesFile_Path = String.Empty Then

                ' Set default folder and filename

                ProjectWideVariables.sDataStorageValuesFile_Path =
                    System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

                ' Path.Combine appends the relative subfolder, and the folder is created here so
                ' the dialog can open in it.
                ProjectWideVariables.sDataStorageValuesFile_Path =
                    IO.Path.Combine(ProjectWideVariables.sDataStorageValuesFile_Path, "PowerConfigAdvanced\DataStorage")

                If Not IO.Directory.Exists(ProjectWideVariables.sDataStorageValuesFile_Path) Then
                    IO.Directory.CreateDirectory(ProjectWideVariables.sDataStorageValuesFile_Path)
                End If

            End If

            '####################################################################
            '   Set filename and directory
            '####################################################################
            saveFileDialog.InitialDirectory = ProjectWideVariables.sDataStorageValuesFile_Path

            ' The timestamp makes each suggested name distinct from earlier saves, so the
            ' overwrite branch below is reached mainly when the user picks an existing file.
            saveFileDialog.FileName = "DataStorage_" &
                    mod_Functions_SuggestionForFileName() & "_" &
                    DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"

            saveFileDialog.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"

            If saveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                ' An existing file is first copied to a backup whose name drops the last four
                ' characters and adds an underscore, a timestamp and .xbak, e.g. a.csv becomes
                ' a_<timestamp>.xbak. If a backup with that name already exists, File.Copy throws
                ' and the catch below reports it.
                If IO.File.Exists(saveFileDialog.FileName) Then
                    IO.File.Copy(saveFileDialog.FileName, saveFileDialog.FileName.Substring(0, saveFileDialog.FileName.Length - 4) & "_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xbak")
                    IO.File.Delete(saveFileDialog.FileName)
                End If

                writer = IO.File.CreateText(saveFileDialog.FileName)

                'create the heading part
                writer.Write(
                    "Export: " &
                    lst_Labeling(0) & ", " &
                    lst_Labeling(1) & ", " &
                    lst_Labeling(2) & ", " &
                    lst_Labeling(3) & vbCrLf
                            )

                ' Each channel gets a hex and a decimal column, so every data row has nine
                ' semicolon-separated fields.
                writer.Write(
                    "Number;" &
                    lst_Labeling(0) & " (hex);" & lst_Labeling(0) & " (dec);" &
                    lst_Labeling(1) & " (hex);" & lst_Labeling(1) & " (dec);" &
                    lst_Labeling(2) & " (hex);" & lst_Labeling(2) & " (dec);" &
                    lst_Labeling(3) & " (hex);" & lst_Labeling(3) & " (dec)" & vbCrLf
                            )

                For iIndex = 0 To lst_lMeassuredValuesCH(0).Count - 1

                    ' The row number is padded to six digits, e.g. 7 is written as 000007.
                    writer.Write(iIndex.ToString("000000") & ";")

                    writer.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(0)(iIndex), 8) & "H;")
                    writer.Write(lst_lMeassuredValuesCH(0)(iIndex).ToString("D") & ";")

                    writer.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(1)(iIndex), 8) & "H;")
                    writer.Write(lst_lMeassuredValuesCH(1)(iIndex).ToString("D") & ";")

                    writer.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(2)(iIndex), 8) & "H;")
                    writer.Write(lst_lMeassuredValuesCH(2)(iIndex).ToString("D") & ";")

                    writer.Write(mod_Convert_LongToHexString(lst_lMeassuredValuesCH(3)(iIndex), 8) & "H;")
                    writer.Write(lst_lMeassuredValuesCH(3)(iIndex).ToString("D") & vbCrLf)

                Next

                writer.Flush()
                writer.Close()

                'write path back to global variable, so taht it can be stored
                ProjectWideVariables.sDataStorageValuesFile_Path = Path.GetDirectoryName(saveFileDialog.FileName)

                ShowMessage.ShowMessage.ShowMsg("The data has been saved successfully.", ShowMessage.ShowMsgImage.Information, "Data saved in file")
            End If

        Catch ex As Exception
            ' Any failure, from folder creation to writing, is shown to the user and not rethrown,
            ' so the click handler returns normally.
            ShowMessage.ShowMessage.ShowMsg(ex)
        Finally
            ' Close already releases the file after a successful write; this Dispose covers the
            ' path where an exception leaves the writer open.
            If writer IsNot Nothing Then
                writer.Dispose()
            End If
            saveFileDialog.Dispose()
        End Try

    End Sub
End Class
End Namespace
