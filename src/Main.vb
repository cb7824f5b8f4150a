Module Main

    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        ' The application lives as long as AppKontekstas, not one form.
        Application.Run(New AppKontekstas)
    End Sub

End Module
