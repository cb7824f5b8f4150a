' Stand-in for the SumInWords library (not served by NuGet): an amount in words with its currency
' and cents, the words spelt by Humanizer (Humanizer.Core with Humanizer.Core.lt).
Imports System.Globalization
Imports Humanizer

Namespace SumInWords

    Public MustInherit Class SumConverter

        Private ReadOnly kalba As CultureInfo
        Private ReadOnly jungtukas As String
        Private ReadOnly centai As String

        Protected Sub New(kalba As String, jungtukas As String, centai As String)
            Me.kalba = New CultureInfo(kalba)
            Me.jungtukas = jungtukas
            Me.centai = centai
        End Sub

        ''' <summary>
        ''' E.g. 123.45 EUR gives "Vienas šimtas dvidešimt trys EUR ir 45 ct."; "PER_DIDELIS" when
        ''' the whole part is past what the words can spell.
        ''' </summary>
        Public Function ConvertDecimal(suma As Decimal, valiuta As String) As String
            Dim sveikoji As Decimal = Math.Truncate(Math.Abs(suma))
            Dim centu As Integer = CInt(Math.Round((Math.Abs(suma) - sveikoji) * 100, MidpointRounding.AwayFromZero))
            Dim zodziai As String
            Try
                zodziai = CLng(sveikoji).ToWords(kalba)
            Catch ex As Exception
                Return "PER_DIDELIS"
            End Try
            zodziai = Char.ToUpper(zodziai(0), kalba) & zodziai.Substring(1)
            Return String.Format("{0} {1} {2} {3:00} {4}", zodziai, valiuta, jungtukas, centu, centai)
        End Function

    End Class

    Public Class ConvertLithuanian
        Inherits SumConverter
        Public Sub New()
            MyBase.New("lt", "ir", "ct.")
        End Sub
    End Class

    Public Class ConvertEnglish
        Inherits SumConverter
        Public Sub New()
            MyBase.New("en", "and", "ct.")
        End Sub
    End Class

End Namespace
