' Stand-in for Karambolo.PO (not served by NuGet): Login_Load only creates the parser.
Namespace Karambolo.PO

    Public Class POParser
    End Class

End Namespace
