''' <summary>
''' Looks up the number length stored for a series name in a SQLite table whose name comes from
''' EinamaImone.serijuLentele, passing the series as a parameter. Only the first matching row is
''' read; when no row matches or any error occurs, the function returns 0.
''' </summary>
Public Class Serija
    'Funkcija, kuri grazina (Parduodamoji) serijos numeriu ilgi pagal perduota serijos pavadinima
    Public Shared Function GautiNumerioIlgiPagalSerija(serija As String) As Integer
        Dim nr As Integer = 0
        Using connection As New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                connection.Open()
                Dim Query As String = "SELECT numerioilgis FROM " & EinamaImone.serijuLentele & " WHERE serija=@serija"
                Using cmd As New SQLite.SQLiteCommand(Query, connection)
                    cmd.Parameters.AddWithValue("@serija", serija)
                    Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader()
                    dr.Read()
                    If dr.HasRows Then
                        nr = dr.GetValue(0)
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
                Return nr
            End Try
        End Using
        Return nr
    End Function
End Class
