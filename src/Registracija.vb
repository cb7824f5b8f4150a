Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Public Class Registracija
    'Licencijos failo pavadinimas
    Private Shared regFile As String = Application.UserAppDataPath & "\licencija.txt"

    Private Sub BtnPirkti_Click(sender As Object, e As EventArgs) Handles BtnPirkti.Click

    End Sub

    ''' <summary>
    ''' Only a key that verifies is written, with the email on the first line and the key on the
    ''' second, matching the order GautiLicencijosInfo reads them back.
    ''' </summary>
    Private Sub BtnRegistruoti_Click(sender As Object, e As EventArgs) Handles BtnRegistruoti.Click
        'Jei moka pinigus
        If TikrintiRakta(TxtRegistratoriausEmail.Text, TxtRaktas.Text) = True Then
            'Jei failas jau egzistuoja
            If File.Exists(regFile) Then
                If MessageBox.Show("Jau yra licencijos failas: " & regFile & ". Jis bus perrašytas. AR TĘSTI?", "Patvirtinkite", MessageBoxButtons.YesNo) = DialogResult.No Then
                    Exit Sub
                End If
                'Istrinam faila
                File.Delete(regFile)
            End If
            'Bandome sukurti
            Try
                ' CreateNew fails if the file already exists, which is why the old file is deleted
                ' first; any write error stops here before ProgramRegistruota is set.
                Using writer As StreamWriter = New StreamWriter(File.Open(regFile, FileMode.CreateNew))
                    writer.WriteLine(TxtRegistratoriausEmail.Text)
                    writer.WriteLine(TxtRaktas.Text)
                End Using
            Catch ex As Exception
                MessageBox.Show("Klaida rašant licencijos failą!")
                Exit Sub
            End Try
            'Viskas gerai, registruoja
            ProgramRegistruota = True
            MessageBox.Show("Registracija sėkminga!")

        Else
            MessageBox.Show("Įvesti klaidingi registracijos duomenys!")
        End If
    End Sub

    'Funkcija kuri gauna registracijos duomenis ir grazina true jei raktas teisingas.
    Public Shared Function TikrintiRakta(email As String, ivestasRaktas As String) As Boolean
        Dim tikrasRaktas As Boolean = False
        'Skaičiuojame ivestus duomenis
        Dim shaEmail As Byte() = New SHA256Managed().ComputeHash(Encoding.UTF8.GetBytes(email))
        Dim shaInviare As Byte() = New SHA256Managed().ComputeHash(Encoding.UTF8.GetBytes("inviare"))
        Dim rezultatas(31) As Byte
        For count As Integer = 0 To 31
            rezultatas(count) = shaEmail(count) Xor shaInviare(count)
        Next
        ' The comparison is exact and case-sensitive, so a key typed in uppercase hex, or with the
        ' dashes BitConverter puts between bytes, is rejected.
        If Replace(BitConverter.ToString(rezultatas), "-", "").ToLower = ivestasRaktas Then
            tikrasRaktas = True
        End If
        Return tikrasRaktas
    End Function

    'Kai uzkraunama forma tikrina ar jau yra sukurtas licencijos failas
    Private Sub Registracija_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim licencijosInfo() As String = GautiLicencijosInfo()
        If Not licencijosInfo Is Nothing Then
            ' The stored values are shown in the fields only when they still verify.
            If TikrintiRakta(licencijosInfo(0), licencijosInfo(1)) Then
                TxtRegistratoriausEmail.Text = licencijosInfo(0)
                TxtRaktas.Text = licencijosInfo(1)
            End If
        End If
    End Sub
    'Jei yra sukurtas licencijos failas, grazina email(0) ir rakta(1) kuriuos saugo. Jei failo nera grazina null
    Public Shared Function GautiLicencijosInfo() As String()
        Dim email As String = Nothing
        Dim raktas As String = Nothing
        Try
            'Jei failas jau egzistuoja nuskaito duomenis
            If File.Exists(regFile) Then
                ' An element is Nothing when the file has fewer lines than expected; a missing
                ' file or any read error returns Nothing instead of an array.
                Using reader As StreamReader = New StreamReader(File.Open(regFile, FileMode.Open))
                    email = reader.ReadLine()
                    raktas = reader.ReadLine()
                End Using
                Return {email, raktas}
            End If
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

End Class
