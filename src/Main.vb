Module Main

    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        ' The logo in the invoice PDFs and in the settings is read through ImageSharp.
        MigraDocCore.DocumentObjectModel.MigraDoc.DocumentObjectModel.Shapes.ImageSource.ImageSourceImpl = New PdfSharpCore.Utils.ImageSharpImageSource(Of SixLabors.ImageSharp.PixelFormats.Rgba32)
        ' The application lives as long as AppKontekstas, not one form.
        Application.Run(New AppKontekstas)
    End Sub

End Module
