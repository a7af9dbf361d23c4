' Shows a splash form that hides itself three seconds after it loads.
Namespace Power_Config_Advanced
Friend NotInheritable Class frm_SplashScreen

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf LoadThisForm_Load
    End Sub

    ''' <summary>
    ''' The splash screen hides itself after three seconds.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Assigning the timer field in Load attaches the Handles-bound Tick handler, because
        ' Handles requires a WithEvents field.
        SplashScreenTimer = New System.Windows.Forms.Timer With {.Interval = 3000}
        SplashScreenTimer.Start()
    End Sub

    Private Sub SplashScreenTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplashScreenTimer.Tick
        SplashScreenTimer.Stop()
        ' Stopping first makes the tick fire only once; Hide keeps the form instance alive instead
        ' of disposing it.
        Me.Hide()
    End Sub
End Class
End Namespace
