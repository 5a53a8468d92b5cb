Namespace My
    ''' <summary>
    ''' The program's start: fmMain is the main form, and the shared values are set before it loads.
    ''' </summary>
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DatumTarget.MdMain.StartDialog(New Global.BaloonEx.fmMain)
        End Sub
    End Class
End Namespace
