''' <summary>
''' The application context that Main runs: it shows Login. Login and Pagrindine end the process
''' themselves when their last window closes.
''' </summary>
Public Class AppKontekstas
    Inherits ApplicationContext

    Sub New()
        Login.Show()
    End Sub

End Class
