Namespace Power_Config_Advanced
Friend NotInheritable Class frm_SplashScreen

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf LoadThisForm_Load
    End Sub

    Private Sub SplashScreenTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplashScreenTimer.Tick
        ' Stopping first keeps the timer from raising Tick again on the hidden form.
        SplashScreenTimer.Stop()
        Me.Hide()
    End Sub
End Class
End Namespace
