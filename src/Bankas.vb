''' <summary>
''' Bank details printed on an invoice: the company's accounts (bankuLentele) or the recipients'
''' (GavejuBankuLentele).
''' </summary>
Public Class Bankas

    ''' <summary>
    ''' Returns Nothing when no row matches; else one array per row: {id, name, account, bank code,
    ''' SWIFT code, LEI code, bank address}. From the company's table the ids of bankuIds are read
    ''' when a list is given, else the rows marked spausdinti; from the recipients' table the rows of
    ''' the recipient gavejoID.
    ''' </summary>
    Public Function GautiBankuRekvizitus(lentele As String, arGavejoBankai As Boolean, bankuIds As ArrayList, Optional gavejoID As Object = Nothing) As List(Of String())
        Dim rez As New List(Of String())
        Dim sql As String = "SELECT id, bankopavadinimas, bankosaskaita, bankokodas, swiftkodas, leikodas, bankoadresas FROM " & lentele
        Using cnn As New SQLite.SQLiteConnection(My.Settings.connectionString)
            cnn.Open()
            Using cmd As New SQLite.SQLiteCommand(cnn)
                If arGavejoBankai Then
                    sql &= " WHERE gavejoid=@gavejoid"
                    cmd.Parameters.AddWithValue("@gavejoid", gavejoID)
                Else
                    If bankuIds Is Nothing Then
                        sql &= " WHERE spausdinti=1"
                    Else
                        Dim vardai As New List(Of String)
                        For i = 0 To bankuIds.Count - 1
                            vardai.Add("@id" & i)
                            cmd.Parameters.AddWithValue("@id" & i, bankuIds(i))
                        Next
                        sql &= " WHERE id IN (" & String.Join(",", vardai) & ")"
                    End If
                End If
                cmd.CommandText = sql & " ORDER BY id"
                Using dr = cmd.ExecuteReader()
                    While dr.Read()
                        rez.Add({dr(0).ToString, dr(1).ToString, dr(2).ToString, dr(3).ToString, dr(4).ToString, dr(5).ToString, dr(6).ToString})
                    End While
                End Using
            End Using
        End Using
        If rez.Count = 0 Then Return Nothing
        Return rez
    End Function

End Class
