
Namespace Power_Config_Advanced
''' <summary>
''' Progress window for jobs that run a while (loading and saving files, firmware update, GPIB,
''' PDF report, adding and migrating module forms). The constructor shows it at once; the job sets
''' piMaxValue, piCurrentValue and psElementNameOrText while it runs and disposes the window at the end.
''' If the user closes the window, evt_frm_ProgressBar_Closed tells the job to stop.
''' </summary>
Public Class frm_ProgressBar

#Region "Types"
    ''' <summary>
    ''' How the bar counts and what its text shows.
    ''' </summary>
    Public Enum ProgressBarType
        ''' <summary>The job sets the values; the bar shows the percentage of piMaxValue.</summary>
        Percentage = 0
        ''' <summary>The job counts elements; the bar shows "current / max" and psElementNameOrText (e.g. "elements").</summary>
        Elements = 2
        ''' <summary>The bar runs by itself up to piMaxValue and starts again, while the job runs without counting.</summary>
        Timer = 6
        ''' <summary>The bar runs by itself from 0 to 100 % and starts again; no value is shown.</summary>
        Continuous = 8
    End Enum
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised when the window has been closed by the user. e.bShowWarningBeforeClose is True when
    ''' the user confirmed to abort the running job.
    ''' </summary>
    Public Event evt_frm_ProgressBar_Closed(ByVal sender As Object, ByVal e As ProgressBarEventArgs)
#End Region

#Region "Variables"
    Private eProgressBarType As ProgressBarType
    Private iMaxValue As Integer
    Private iCurrentValue As Integer
    Private sText As String = String.Empty
    Private sElementNameOrText As String = String.Empty
    Private bShowValues As Boolean = True
    Private bShowWarningBeforeClose As Boolean
    Private bSuppressBringToFront As Boolean
    Private bShown As Boolean = False
#End Region

#Region "Construction"
    ''' <summary>
    ''' Creates and shows the progress window.
    ''' </summary>
    ''' <param name="e">Type, texts and values the bar starts with</param>
    ''' <param name="iTop">Screen position; 0 and 0 centre the window on the screen</param>
    ''' <param name="iLeft">Screen position</param>
    Public Sub New(ByVal e As ProgressBarEventArgs, ByVal iTop As Integer, ByVal iLeft As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        eProgressBarType = CType(e.iProgressBarType, ProgressBarType)
        iMaxValue = e.iMax
        iCurrentValue = e.iCurrentValue
        sText = e.sText
        sElementNameOrText = e.sElementNameOrText
        bShowWarningBeforeClose = e.bShowWarningBeforeClose
        bSuppressBringToFront = e.bSuppressBringToFront

        If iTop <> 0 Or iLeft <> 0 Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(iLeft, iTop)
        End If
        Me.TopMost = Not bSuppressBringToFront

        UpdateDisplay()
        Me.Show()
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' True once the window is on the screen.
    ''' </summary>
    Public ReadOnly Property pbShown() As Boolean
        Get
            Return bShown
        End Get
    End Property

    Public Property piProgressBarType() As ProgressBarType
        Get
            Return eProgressBarType
        End Get
        Set(ByVal value As ProgressBarType)
            eProgressBarType = value
            UpdateDisplay()
        End Set
    End Property

    Public Property piMaxValue() As Integer
        Get
            Return iMaxValue
        End Get
        Set(ByVal value As Integer)
            iMaxValue = value
            UpdateDisplay()
        End Set
    End Property

    Public Property piCurrentValue() As Integer
        Get
            Return iCurrentValue
        End Get
        Set(ByVal value As Integer)
            iCurrentValue = value
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' Text above the bar.
    ''' </summary>
    Public Property psText() As String
        Get
            Return sText
        End Get
        Set(ByVal value As String)
            sText = value
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' Text below the bar: the running step, or the name of the counted elements.
    ''' </summary>
    Public Property psElementNameOrText() As String
        Get
            Return sElementNameOrText
        End Get
        Set(ByVal value As String)
            sElementNameOrText = value
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' The bar shows its value (percentage or "current / max").
    ''' </summary>
    Public Property pbShowValues() As Boolean
        Get
            Return bShowValues
        End Get
        Set(ByVal value As Boolean)
            bShowValues = value
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' The user is asked before the window closes, because closing it aborts the running job.
    ''' </summary>
    Public Property pbShowWarningBeforeClose() As Boolean
        Get
            Return bShowWarningBeforeClose
        End Get
        Set(ByVal value As Boolean)
            bShowWarningBeforeClose = value
        End Set
    End Property

    ''' <summary>
    ''' The window stays behind others (e.g. while frm_Setup shows its own messages).
    ''' </summary>
    Public Property pbSuppressBringToFront() As Boolean
        Get
            Return bSuppressBringToFront
        End Get
        Set(ByVal value As Boolean)
            bSuppressBringToFront = value
            Me.TopMost = Not bSuppressBringToFront
        End Set
    End Property
#End Region

#Region "Display"
    ''' <summary>
    ''' Writes values and texts into the controls and paints them at once, because the jobs run on
    ''' the GUI thread.
    ''' </summary>
    Private Sub UpdateDisplay()
        Dim iMax As Integer = Math.Max(iMaxValue, 0)
        Dim iValue As Integer = Math.Min(Math.Max(iCurrentValue, 0), iMax)

        lbl_Text.Text = sText
        lbl_ElementNameOrText.Text = sElementNameOrText
        pgb_Progress.Maximum = Math.Max(iMax, 1)
        pgb_Progress.Value = Math.Min(iValue, pgb_Progress.Maximum)

        Select Case eProgressBarType
            Case ProgressBarType.Elements
                If bShowValues Then
                    pgb_Progress.Text = iValue.ToString & " / " & iMax.ToString & " " & sElementNameOrText
                Else
                    pgb_Progress.Text = String.Empty
                End If
            Case ProgressBarType.Continuous
                pgb_Progress.Text = String.Empty
            Case Else
                If bShowValues Then
                    pgb_Progress.Text = (CInt(100L * pgb_Progress.Value \ pgb_Progress.Maximum)).ToString & " %"
                Else
                    pgb_Progress.Text = String.Empty
                End If
        End Select
        tmr_Progress.Enabled = (eProgressBarType = ProgressBarType.Timer Or eProgressBarType = ProgressBarType.Continuous)

        If Me.Visible Then
            If Not bSuppressBringToFront Then Me.BringToFront()
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Moves a self running bar one step on; after its maximum it starts again at 0.
    ''' </summary>
    Private Sub tmr_Progress_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr_Progress.Tick
        If iCurrentValue >= iMaxValue Then
            iCurrentValue = 0
        Else
            iCurrentValue += 1
        End If
        UpdateDisplay()
    End Sub
#End Region

#Region "Form events"
    Private Sub frm_ProgressBar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        bShown = True
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Closing by the user aborts the running job: ask first if pbShowWarningBeforeClose is set.
    ''' </summary>
    Private Sub frm_ProgressBar_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And bShowWarningBeforeClose Then
            If ShowMessage.ShowMessage.ShowMsg("Do you really want to abort?", ShowMessage.ShowMsgButtons.YesNo, sText, ShowMessage.ShowMsgImage.Question) <> Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frm_ProgressBar_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        tmr_Progress.Enabled = False
        RaiseEvent evt_frm_ProgressBar_Closed(Me, New ProgressBarEventArgs(eProgressBarType, sText, iMaxValue, iCurrentValue, sElementNameOrText, bShowWarningBeforeClose, bSuppressBringToFront))
    End Sub
#End Region

End Class
End Namespace
