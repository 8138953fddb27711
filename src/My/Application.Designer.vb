Namespace My
    ''' <summary>
    ''' The start: the main form is the default instance of Paginiz, which the modules write to
    ''' directly. The dates and decimals of the code expect the Italian culture.
    ''' </summary>
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.ChangeCulture("it-IT")
            Me.ChangeUICulture("it-IT")
            Me.MainForm = Global.ELSAVO.Paginiz
        End Sub
    End Class
End Namespace
