''' <summary>
''' Adds nothing to Bankas except an empty parameterless constructor.
''' </summary>
Public Class GavejoBankas
    Inherits Bankas

    Sub New()
    End Sub

End Class
