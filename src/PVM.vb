' Reads the VAT rate table of the current company, named by EinamaImone.pvmLentele, from the
' SQLite database in My.Settings.connectionString. Each shared function opens and closes its own
' connection, so there is no shared state and no required call order. GautiPvmTarifus lists the
' rates valid today as string arrays, and the other functions look up one row by id or by code.
' Rates are stored as integers in hundredths, and GautiPasirinktaTarifa divides by 100 to give a
' percent.
Imports System.Data.SQLite

Public Class Pvm
    ''' <summary>
    ''' Returns Nothing rather than an empty list when no rate is valid today, so callers must check
    ''' for Nothing. Each array holds the id, code, description and rate text in slots 0 to 3.
    ''' </summary>
    Public Shared Function GautiPvmTarifus() As List(Of String())
        Dim tarifai As List(Of String()) = Nothing
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            Try
                conn.Open()
                Dim today = Date.Today
                Dim dateParts() As String = Helper.padWithZero(today.Month, today.Day)
                ' The parts from Helper.padWithZero are joined with the year as year-month-day
                ' text, and BETWEEN compares that text with the stored validity dates as strings.
                Dim dataString As String = today.Year.ToString & "-" & dateParts(0) & "-" & dateParts(1)
                ' The table name is concatenated because SQL parameters cannot name a table. An
                ' empty or NULL galiojaiki becomes '9999-12-31', so a rate with no end date stays
                ' valid for every later day.
                Dim sql As String = "SELECT id, pvmkodas, aprasymas, tarifas FROM " & EinamaImone.pvmLentele & " WHERE @data BETWEEN galiojanuo AND 
                    (IFNULL(IIF(galiojaiki='', NULL, galiojaiki), '9999-12-31'))"
                Using cmd As New SQLiteCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@data", dataString)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        If reader.HasRows Then
                            tarifai = New List(Of String())
                            Do While reader.Read
                                Dim nd(4) As String
                                nd(0) = reader.GetValue(0).ToString()
                                nd(1) = reader.GetValue(1).ToString()
                                nd(2) = reader.GetValue(2).ToString()
                                ' A NULL rate stays Nothing instead of becoming empty text, so
                                ' callers can tell a missing rate from a stored one.
                                If IsDBNull(reader.GetValue(3)) Then
                                    nd(3) = Nothing
                                Else
                                    nd(3) = reader.GetValue(3).ToString()
                                End If
                                tarifai.Add(nd)
                            Loop
                        End If
                    End Using
                End Using

            Catch ex As Exception
                ' Rethrows unchanged, and the Using block still closes the connection.
                Throw
            End Try

        End Using
        Return tarifai
    End Function

    ''' <summary>
    ''' Returns the stored atvirkstinis flag, which the settings form saves as 1 or 0. A missing row
    ''' or any error gives 0, which is the same result as an unchecked flag.
    ''' </summary>
    Public Shared Function ArAtvirkstinis(id As String) As Integer
        Dim atvirkstinis As Integer = 0
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            Try
                conn.Open()
                Dim sql As String = "SELECT atvirkstinis FROM " & EinamaImone.pvmLentele & " WHERE id=@id"
                Using cmd As New SQLiteCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@id", id)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        If reader.HasRows Then
                            reader.Read()
                            atvirkstinis = Integer.Parse(reader.GetValue(0))
                        End If
                    End Using
                End Using
            Catch ex As Exception
                Return 0
            End Try
        End Using
        Return atvirkstinis
    End Function

    ''' <summary>
    ''' Returns 0 both when no row has this code and when the query fails, so callers cannot tell
    ''' the two apart. Codes are unique, so at most one row matches.
    ''' </summary>
    Public Shared Function GautiIdPagalPvmKoda(pvmkodas As String) As Integer
        Dim id As Integer = 0
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            Try
                conn.Open()
                Dim sql As String = "SELECT id FROM " & EinamaImone.pvmLentele & " WHERE pvmkodas=@pvmkodas"
                Using cmd As New SQLiteCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@pvmkodas", pvmkodas)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        If reader.HasRows Then
                            reader.Read()
                            id = Integer.Parse(reader.GetValue(0))
                        Else
                            id = 0
                        End If
                    End Using
                End Using
            Catch ex As Exception
                Return 0
            End Try
        End Using
        Return id
    End Function

    ''' <summary>
    ''' A NULL rate, a missing row and a failed query all return 0D. Otherwise the stored hundredths
    ''' are divided by 100, so 2100 gives 21.
    ''' </summary>
    Public Shared Function GautiPasirinktaTarifa(id As Integer) As Decimal
        Dim tarifas As Integer
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            Try
                conn.Open()
                Dim sql As String = "SELECT tarifas FROM " & EinamaImone.pvmLentele & " WHERE id=@id"
                Using cmd As New SQLiteCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@id", id)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        If reader.HasRows Then
                            reader.Read()
                            If reader.IsDBNull(0) Then
                                tarifas = 0
                            Else
                                tarifas = Integer.Parse(reader.GetValue(0))
                            End If
                        Else
                            tarifas = 0
                        End If
                    End Using
                End Using

            Catch ex As Exception
                tarifas = 0
            End Try
        End Using
        If tarifas = 0 Then
            Return 0D
        Else
            Return Decimal.Parse(tarifas / 100)
        End If
    End Function
End Class
