' Shows and edits the current company's VAT rate table in a grid. Load reads every row and binds
' each designer column to a source column by name. The OK button writes all filled rows back in
' one transaction and closes the form, and the cancel button closes it without saving. Rates are
' kept in hundredths in the database and in percent in the grid, so the load query and the save
' loop convert in opposite directions.
Imports System.Data.SQLite

Public Class PvmNustatymai
    Private Sub btnAtsaukti_Click(sender As Object, e As EventArgs) Handles btnAtsaukti.Click
        ' Closes without writing anything, so any edits in the grid are discarded.
        Me.Close()
    End Sub

    ''' <summary>
    ''' A failure while reading shows a message and does not let the exception escape the Load
    ''' handler.
    ''' </summary>
    Private Sub PvmNustatymai_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            Try
                conn.Open()
                Using cmd As New SQLiteCommand(conn)
                    Dim sql As String
                    sql = "SELECT pvmkodas, aprasymas, tarifas/100.0, atvirkstinis, spausdinti, galiojanuo, galiojaiki FROM " & EinamaImone.pvmLentele
                    Dim dataset As New DataSet
                    Using da As New SQLiteDataAdapter(sql, conn)
                        da.Fill(dataset)
                        ' With generation off, only the designer's columns appear, and each of
                        ' them must name its source column here before the data goes to
                        ' Helper.uzpildytiLentele.
                        datagridPVM.AutoGenerateColumns = False
                        datagridPVM.Columns("colKodas").DataPropertyName = "pvmkodas"
                        datagridPVM.Columns("colAprasymas").DataPropertyName = "aprasymas"
                        ' SQLite names an unaliased expression column after its text, so this
                        ' binding has to match the SELECT expression exactly. Dividing by 100.0
                        ' keeps the fraction of a rate stored in hundredths: 950 shows as 9.5.
                        datagridPVM.Columns("colTarifas").DataPropertyName = "tarifas/100.0"
                        ' Text that does not parse as a Double raises the DataError event, which
                        ' is handled below.
                        datagridPVM.Columns("colTarifas").ValueType = GetType(Double)
                        datagridPVM.Columns("colAtvirkstinis").DataPropertyName = "atvirkstinis"
                        ' The stored 0 and 1 are read as Boolean values here, and on save Pazymeta
                        ' turns them back into 1 or 0.
                        datagridPVM.Columns("colAtvirkstinis").ValueType = GetType(Boolean)
                        datagridPVM.Columns("colSpausdinti").DataPropertyName = "spausdinti"
                        datagridPVM.Columns("colSpausdinti").ValueType = GetType(Boolean)
                        datagridPVM.Columns("colGaliojaNuo").DataPropertyName = "galiojanuo"
                        datagridPVM.Columns("colGaliojaIki").DataPropertyName = "galiojaiki"
                        Helper.uzpildytiLentele(datagridPVM, dataset.Tables(0))
                    End Using
                End Using
            Catch ex As Exception
                MessageBox.Show("Nenumatyta klaida užkraunant PVM tarifų lentelę!")
            End Try

        End Using
    End Sub

    ''' <summary>
    ''' Handling this event suppresses the grid's default error dialog for every column. Only
    ''' colTarifas tells the user anything.
    ''' </summary>
    Private Sub datagridPVM_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles datagridPVM.DataError
        If e.ColumnIndex = colTarifas.Index Then
            MessageBox.Show("Tarifas turi būti tinkamo formato skaičius!")
        End If
    End Sub

    ''' <summary>
    ''' Saves the grid in one transaction: an existing code (pvmkodas is unique) is updated, a new
    ''' one inserted. Invoices refer to these rows, so none is deleted. The rate is shown in percent
    ''' and stored in hundredths.
    ''' </summary>
    Private Sub btnGerai_Click(sender As Object, e As EventArgs) Handles btnGerai.Click
        ' When a pvmkodas already exists, the row's other columns are overwritten with the values
        ' from excluded, so saving the same grid twice changes nothing.
        Dim sql As String = "INSERT INTO " & EinamaImone.pvmLentele & " (pvmkodas, aprasymas, tarifas, atvirkstinis, spausdinti, galiojanuo, galiojaiki) 
            VALUES (@pvmkodas, @aprasymas, @tarifas, @atvirkstinis, @spausdinti, @galiojanuo, @galiojaiki) ON CONFLICT(pvmkodas) DO UPDATE SET 
            aprasymas = excluded.aprasymas, tarifas = excluded.tarifas, atvirkstinis = excluded.atvirkstinis, spausdinti = excluded.spausdinti, 
            galiojanuo = excluded.galiojanuo, galiojaiki = excluded.galiojaiki"
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            Try
                conn.Open()
                ' All rows share one transaction. If any command throws, Commit is never reached,
                ' and disposing the transaction rolls back every row, so the table stays as it
                ' was.
                Using tr As SQLiteTransaction = conn.BeginTransaction()
                    For Each eilute As DataGridViewRow In datagridPVM.Rows
                        ' The row for new entries and blank rows Mono's grid may add hold no code.
                        If Not eilute.IsNewRow And eilute.Cells.Cast(Of DataGridViewCell).Any(Function(langelis) If(langelis.Value, "").ToString <> "") Then
                            Using cmd As New SQLiteCommand(sql, conn, tr)
                                cmd.Parameters.AddWithValue("@pvmkodas", eilute.Cells("colKodas").Value)
                                cmd.Parameters.AddWithValue("@aprasymas", eilute.Cells("colAprasymas").Value)
                                Dim tarifas As Object = eilute.Cells("colTarifas").Value
                                ' An empty rate cell is stored as NULL, which GautiPvmTarifus
                                ' returns as Nothing and GautiPasirinktaTarifa returns as 0.
                                If tarifas Is Nothing OrElse IsDBNull(tarifas) Then
                                    cmd.Parameters.AddWithValue("@tarifas", DBNull.Value)
                                Else
                                    ' Converts percent to hundredths, so 9.5 becomes 950.
                                    ' Math.Round on a Decimal rounds halves to even, so 9.125
                                    ' gives 912.5, which is stored as 912.
                                    cmd.Parameters.AddWithValue("@tarifas", CInt(Math.Round(CDec(tarifas) * 100)))
                                End If
                                cmd.Parameters.AddWithValue("@atvirkstinis", If(Pazymeta(eilute.Cells("colAtvirkstinis").Value), 1, 0))
                                cmd.Parameters.AddWithValue("@spausdinti", If(Pazymeta(eilute.Cells("colSpausdinti").Value), 1, 0))
                                ' Dates are written as the grid holds them. GautiPvmTarifus
                                ' compares them as text, so they must be in year-month-day form.
                                cmd.Parameters.AddWithValue("@galiojanuo", eilute.Cells("colGaliojaNuo").Value)
                                cmd.Parameters.AddWithValue("@galiojaiki", eilute.Cells("colGaliojaIki").Value)
                                cmd.ExecuteNonQuery()
                            End Using
                        End If
                    Next
                    tr.Commit()
                End Using
            Catch ex As Exception
                MessageBox.Show("Nenumatyta klaida išsaugant PVM tarifų lentelę!")
                ' Leaves the form open with its edits, so the user can correct them and try again.
                Exit Sub
            End Try
        End Using
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing and DBNull count as unchecked. Any other value goes through CBool, so True or any
    ''' nonzero number counts as checked.
    ''' </summary>
    Private Function Pazymeta(reiksme As Object) As Boolean
        Return reiksme IsNot Nothing AndAlso Not IsDBNull(reiksme) AndAlso CBool(reiksme)
    End Function
End Class
