' Stand-in for ACU_Controls.SerialCom of the maker's control library (not served by any registry): written from how
' src/ uses it (uc_SerialCom_2x, uc_SerialCom_4x, mod_XMLFileHandling). One serial link of a module: the multiplexers
' choosing the data it sends and receives, its bit length, the status the module reports for it, and the debug
' error-generation setting that it writes into its own register.
Namespace ACU_Controls

    ''' <summary>
    ''' One serial link. The host sets the parent module's USI and module number and the registers; the control writes
    ''' the error-generation register itself and shows the status data the host hands it.
    ''' </summary>
    Public Class SerialCom
        Inherits ACUControlBase

        Public Event evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As USICommunication)

        Private Shared ReadOnly cColorBackChanged As Color = Color.Yellow

        Private ReadOnly mco_SerialComSendMux As New MuxControl With {.pbExpandControlButtonVisible = False, .pbInvertedOutputCheckBoxVisible = False, .piControlLargeWidth = 250}
        Private ReadOnly mco_SerialComRcvdMux As New MuxControl With {.pbExpandControlButtonVisible = False, .pbInvertedOutputCheckBoxVisible = False, .piControlLargeWidth = 250}
        Private ReadOnly lbl_SendMux As New Label With {.Text = "Send data", .AutoSize = True}
        Private ReadOnly lbl_RcvdMux As New Label With {.Text = "Received data", .AutoSize = True}
        Private ReadOnly lbl_BitLength As New Label With {.Text = "Bit length", .AutoSize = True}
        Private ReadOnly tbo_BitLength As New TextBox With {.TextAlign = HorizontalAlignment.Right}
        Private ReadOnly chk_Status As New CheckBox With {.Text = "Read status", .AutoSize = True}
        Private ReadOnly tbo_Status As New TextBox With {.ReadOnly = True, .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Private ReadOnly chk_ErrGenCfg As New CheckBox With {.Text = "Error generation", .AutoSize = True}

        Private dBitLength As Double
        Private sDataFromStatus As String = ""

        Public Property piParentUSINr As Integer = -1
        Public Property piParentModuleNr As Integer = -1
        ''' <summary>The register of the error-generation setting, e.g. "FSP079_SerialCom_1_ErrorGenCfg".</summary>
        Public Property psFSPXXX_SerialCom_X_ErrorGenCfg As String = ""

        Public Sub New()
            lbl_SendMux.Location = New Point(4, 24)
            mco_SerialComSendMux.Location = New Point(100, 20)
            lbl_RcvdMux.Location = New Point(4, 54)
            mco_SerialComRcvdMux.Location = New Point(100, 50)
            lbl_BitLength.Location = New Point(4, 84)
            tbo_BitLength.Location = New Point(100, 80)
            tbo_BitLength.Width = 60
            chk_Status.Location = New Point(4, 110)
            tbo_Status.Location = New Point(100, 110)
            tbo_Status.Size = New Size(300, 60)
            chk_ErrGenCfg.Location = New Point(4, 180)
            For Each ctrl As Control In New Control() {lbl_SendMux, mco_SerialComSendMux, lbl_RcvdMux, mco_SerialComRcvdMux,
                                                        lbl_BitLength, tbo_BitLength, chk_Status, tbo_Status, chk_ErrGenCfg}
                Controls.Add(ctrl)
            Next
            AddHandler mco_SerialComSendMux.evt_UserChangedControlSettings, Sub() OnUserChangedControlSettings()
            AddHandler mco_SerialComRcvdMux.evt_UserChangedControlSettings, Sub() OnUserChangedControlSettings()
            AddHandler tbo_BitLength.Validated, AddressOf tbo_BitLength_Validated
            AddHandler chk_ErrGenCfg.Click, Sub() OnUserChangedControlSettings()
            ShowBitLength()
        End Sub

#Region "Multiplexers"
        Public Property pcboMco_SerialComSendMuxItems As ComboBox.ObjectCollection
            Get
                Return mco_SerialComSendMux.pcboMuxItems
            End Get
            Set(value As ComboBox.ObjectCollection)
                CopyItems(value, mco_SerialComSendMux.pcboMuxItems)
            End Set
        End Property

        Public Property pcboMco_SerialComRcvdMuxItems As ComboBox.ObjectCollection
            Get
                Return mco_SerialComRcvdMux.pcboMuxItems
            End Get
            Set(value As ComboBox.ObjectCollection)
                CopyItems(value, mco_SerialComRcvdMux.pcboMuxItems)
            End Set
        End Property

        Public Property piMco_SerialComSendMuxSelectedIndex As Integer
            Get
                Return mco_SerialComSendMux.piMuxSelectedIndex
            End Get
            Set(value As Integer)
                mco_SerialComSendMux.piMuxSelectedIndex = value
            End Set
        End Property

        Public Property piMco_SerialComRcvdMuxSelectedIndex As Integer
            Get
                Return mco_SerialComRcvdMux.piMuxSelectedIndex
            End Get
            Set(value As Integer)
                mco_SerialComRcvdMux.piMuxSelectedIndex = value
            End Set
        End Property

        Public Property psMco_SerialComSendMuxSelectedItem As String
            Get
                Return mco_SerialComSendMux.psMuxSelectedItem
            End Get
            Set(value As String)
                mco_SerialComSendMux.psMuxSelectedItem = value
            End Set
        End Property

        Public Property psMco_SerialComRcvdMuxSelectedItem As String
            Get
                Return mco_SerialComRcvdMux.psMuxSelectedItem
            End Get
            Set(value As String)
                mco_SerialComRcvdMux.psMuxSelectedItem = value
            End Set
        End Property

        Public Property pbMco_SerialComRcvdVisible As Boolean
            Get
                Return mco_SerialComRcvdMux.Visible
            End Get
            Set(value As Boolean)
                mco_SerialComRcvdMux.Visible = value
                lbl_RcvdMux.Visible = value
            End Set
        End Property
#End Region

#Region "Bit length, status and error generation"
        Public Property pdtbo_BitLength As Double
            Get
                Return dBitLength
            End Get
            Set(value As Double)
                dBitLength = value
                ShowBitLength()
            End Set
        End Property

        ''' <summary>Whether the host polls the link's status register.</summary>
        Public Property pbchk_Status As Boolean
            Get
                Return chk_Status.Checked
            End Get
            Set(value As Boolean)
                chk_Status.Checked = value
            End Set
        End Property

        Public Property pbchk_Status_Visible As Boolean
            Get
                Return chk_Status.Visible
            End Get
            Set(value As Boolean)
                chk_Status.Visible = value
                tbo_Status.Visible = value
            End Set
        End Property

        ''' <summary>Whether the link's error generation (debug) is switched on.</summary>
        Public Property pbchk_ErrGenCfg As Boolean
            Get
                Return chk_ErrGenCfg.Checked
            End Get
            Set(value As Boolean)
                chk_ErrGenCfg.Checked = value
            End Set
        End Property

        Public Property pbchk_ErrGenCfg_Visible As Boolean
            Get
                Return chk_ErrGenCfg.Visible
            End Get
            Set(value As Boolean)
                chk_ErrGenCfg.Visible = value
            End Set
        End Property

        ''' <summary>The data the module reported for the link's status register (hex); shown as it came.</summary>
        Public Property psDataFrom_FSPXXX_SerialCom_X_Status As String
            Get
                Return sDataFromStatus
            End Get
            Set(value As String)
                sDataFromStatus = If(value, "")
                tbo_Status.Text = sDataFromStatus
            End Set
        End Property

        ''' <summary>
        ''' Writes the error-generation register: one hex digit for on (1) or off (0), then the bit length as two hex
        ''' digits.
        ''' </summary>
        Public Sub f_SendErrGenCfg()
            Dim iBitLength As Integer = CInt(Math.Min(Math.Max(Math.Round(dBitLength), 0), 255))
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", piParentUSINr, piParentModuleNr, psFSPXXX_SerialCom_X_ErrorGenCfg,
                                                                            If(chk_ErrGenCfg.Checked, "1", "0") & iBitLength.ToString("X2")))
        End Sub

        ''' <summary>Marks the link's fields, its multiplexers' too, as unchanged.</summary>
        Public Shadows Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
            MyBase.ChangeAllFieldBackColorsToUnchangedFieldContent()
            mco_SerialComSendMux.ChangeAllFieldBackColorsToUnchangedFieldContent()
            mco_SerialComRcvdMux.ChangeAllFieldBackColorsToUnchangedFieldContent()
        End Sub
#End Region

#Region "Private"
        Private Shared Sub CopyItems(ByVal source As ComboBox.ObjectCollection, ByVal target As ComboBox.ObjectCollection)
            If source Is target Then Return
            Dim aItems As New List(Of Object)
            If source IsNot Nothing Then
                For Each oItem As Object In source
                    aItems.Add(oItem)
                Next
            End If
            target.Clear()
            target.AddRange(aItems.ToArray)
        End Sub

        Private Sub ShowBitLength()
            tbo_BitLength.Text = dBitLength.ToString("0.##")
        End Sub

        Private Sub tbo_BitLength_Validated(sender As Object, e As EventArgs)
            Dim dEntered As Double
            If Double.TryParse(tbo_BitLength.Text.Replace(",", "."), Globalization.NumberStyles.Float,
                               Globalization.CultureInfo.InvariantCulture, dEntered) AndAlso dEntered <> dBitLength Then
                dBitLength = dEntered
                tbo_BitLength.BackColor = cColorBackChanged
                OnUserChangedControlSettings()
            End If
            ShowBitLength()
        End Sub
#End Region

    End Class

End Namespace
