' Shows the current company's series table in a grid and writes the edited grid back to it.
' Loading the form and saving both go through Uzkrauti_Serijas, which maps the grid columns to
' table columns and fills the grid. Saving deletes every stored row and inserts one row per
' non-blank grid row, all in one transaction, then reloads the grid from the database. The table
' name comes from EinamaImone.serijuLentele and is joined into each SQL string. A failed load
' disables the save button, so a save cannot wipe a table that was never read.
Imports System.Data.SQLite


Public Class Serijos
    Private Sub btnAtsaukti_Click(sender As Object, e As EventArgs) Handles btnAtsaukti.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the stored series with the grid's contents. After a commit, or after a handled
    ''' SQLite error that was rolled back, the grid is reloaded, so on failure the user's edits are
    ''' dropped and the stored rows reappear.
    ''' </summary>
    Private Sub btnIssaugotiSerijas_Click(sender As Object, e As EventArgs) Handles btnIssaugotiSerijas.Click

        Using connection As New SQLiteConnection(My.Settings.connectionString)
            Try
                connection.Open()
                Using cmd As New SQLiteCommand(connection)
                    ' The explicit BEGIN makes the DELETE and all INSERTs on this connection one
                    ' unit. It is closed by the COMMIT below or by the ROLLBACK in the catch, so a
                    ' failing insert cannot leave the table emptied.
                    Dim sql As String = "BEGIN TRANSACTION"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()

                    sql = "DELETE FROM " & EinamaImone.serijuLentele    '-Į naują lentelę nera interpretuojamų eilučių
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()

                    For Each eilutė As DataGridViewRow In DataGridView1.Rows
                        ' Skip the grid's blank placeholder row, which holds no series, and the blank
                        ' rows Mono's grid may add.
                        If eilutė.IsNewRow = False And eilutė.Cells.Cast(Of DataGridViewCell).Any(Function(langelis) If(langelis.Value, "").ToString <> "") Then
                            Dim beSerijos As Boolean
                            ' Cells hold DBNull where the database column is NULL, or Nothing where
                            ' left empty, so those cases fall back to False.
                            If IsDBNull(eilutė.Cells("colBeSerijos").Value) = False Then
                                beSerijos = eilutė.Cells("colBeSerijos").Value
                            Else
                                beSerijos = False
                            End If

                            Dim numerioIlgis As Integer
                            If IsDBNull(eilutė.Cells("colNumerioIlgis").Value) = False Then
                                ' A cell left empty holds Nothing rather than DBNull, which also
                                ' converts to 0 here.
                                numerioIlgis = eilutė.Cells("colNumerioIlgis").Value
                            Else
                                numerioIlgis = 0    'kai reikšmės nėra, naudoti 0. Į lentelę neįrašyti (bus NULL).
                            End If

                            ' DBNull.ToString gives an empty string, as Nothing does through If,
                            ' so a series or description is saved as an empty string, never as
                            ' NULL.
                            Dim serija As String = If(eilutė.Cells("colSerija").Value, "").ToString
                            Dim serijosAprasymas As String = If(eilutė.Cells("colSerijosAprasymas").Value, "").ToString

                            Dim naudotiTikIsankstinem As Boolean
                            If IsDBNull(eilutė.Cells("colNaudotiIsankstinem").Value) = False Then
                                naudotiTikIsankstinem = eilutė.Cells("colNaudotiIsankstinem").Value
                            Else
                                naudotiTikIsankstinem = False
                            End If

                            Dim naudotiTikAtvirkstiniam As Boolean
                            If IsDBNull(eilutė.Cells("colNaudotiAtvirkstiniam").Value) = False Then
                                naudotiTikAtvirkstiniam = eilutė.Cells("colNaudotiAtvirkstiniam").Value
                            Else
                                naudotiTikAtvirkstiniam = False
                            End If

                            Dim naudotiTikKreditinems As Boolean
                            If IsDBNull(eilutė.Cells("colNaudotiTikKreditinems").Value) = False Then
                                naudotiTikKreditinems = eilutė.Cells("colNaudotiTikKreditinems").Value
                            Else
                                naudotiTikKreditinems = False
                            End If

                            sql = "INSERT INTO " & EinamaImone.serijuLentele & " (beserijos, numerioilgis, serija, aprasymas, naudotitikisankstinems, naudotitiksuatvpvm, naudotitikkreditinems) 
                               VALUES (@beSerijos, @numerioIlgis, @serija, @serijosAprasymas, @naudotiTikIsankstinem, @naudotiTikAtvirkstiniam, @naudotiTikKreditinems)"
                            cmd.CommandType = CommandType.Text
                            cmd.CommandText = sql
                            cmd.Connection = connection
                            ' The one command object is reused for every row, so the previous
                            ' row's parameters must be removed before binding new ones.
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@beSerijos", beSerijos)
                            ' For example, a length of 6 is stored as 6, while 0 or an empty cell
                            ' is stored as NULL and shows as a blank cell after the reload.
                            If numerioIlgis <> 0 Then
                                cmd.Parameters.AddWithValue("@numerioIlgis", numerioIlgis)
                            Else
                                cmd.Parameters.AddWithValue("@numerioIlgis", DBNull.Value)
                            End If

                            cmd.Parameters.AddWithValue("@serija", serija)
                            cmd.Parameters.AddWithValue("@serijosAprasymas", serijosAprasymas)
                            cmd.Parameters.AddWithValue("@naudotiTikIsankstinem", naudotiTikIsankstinem)
                            cmd.Parameters.AddWithValue("@naudotiTikAtvirkstiniam", naudotiTikAtvirkstiniam)
                            cmd.Parameters.AddWithValue("@naudotiTikKreditinems", naudotiTikKreditinems)

                            cmd.ExecuteNonQuery()
                        End If
                    Next

                    sql = "COMMIT"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()
                End Using
                Exit Try
            Catch ex As SQLiteException
                ' A duplicate series raises a constraint violation; other SQLite errors get a general
                ' message. Only a transaction that was begun is rolled back.
                If ex.ErrorCode = SQLiteErrorCode.Constraint Then
                    MessageBox.Show("Serija turi būti unikali!")
                Else
                    MessageBox.Show("Nenumatyta klaida išsaugant serijų lentelę!")
                End If
                ' The failed command has already been disposed by its Using block, so a fresh
                ' command runs the ROLLBACK on the same connection.
                Dim sql As String = "ROLLBACK"
                Using rbCmd As New SQLiteCommand(sql, connection)
                    ' AutoCommit is False only while a transaction is open, which skips the
                    ' ROLLBACK when opening the connection or the BEGIN itself failed.
                    If connection.State = ConnectionState.Open AndAlso Not connection.AutoCommit Then rbCmd.ExecuteNonQuery()
                End Using
            End Try
        End Using

        ' Runs after a commit and after a handled error alike, so the grid always mirrors what the
        ' table holds after a save attempt.
        Uzkrauti_Serijas()
    End Sub

    Private Sub Serijos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Uzkrauti_Serijas()
    End Sub

    Private Sub Uzkrauti_Serijas()
        ' Without auto-generation only the designer's columns appear. Each is bound by
        ' DataPropertyName, so these names must match the column names selected below and inserted
        ' on save.
        DataGridView1.AutoGenerateColumns = False

        DataGridView1.Columns("colBeSerijos").DataPropertyName = "beserijos"
        DataGridView1.Columns("colNumerioIlgis").DataPropertyName = "numerioilgis"
        DataGridView1.Columns("colSerija").DataPropertyName = "serija"
        DataGridView1.Columns("colSerijosAprasymas").DataPropertyName = "aprasymas"
        DataGridView1.Columns("colNaudotiIsankstinem").DataPropertyName = "naudotitikisankstinems"
        DataGridView1.Columns("colNaudotiAtvirkstiniam").DataPropertyName = "naudotitiksuatvpvm"
        DataGridView1.Columns("colNaudotiTikKreditinems").DataPropertyName = "naudotitikkreditinems"

        Using connection As New SQLiteConnection(My.Settings.connectionString)
            Try
                connection.Open()
                Dim sql As String = "SELECT beserijos, numerioilgis, serija, aprasymas, naudotitikisankstinems, naudotitiksuatvpvm, naudotitikkreditinems FROM " & EinamaImone.serijuLentele
                Dim ds As New DataSet
                Using adapter As New SQLiteDataAdapter(sql, connection)
                    adapter.Fill(ds)
                    ' ds.Tables(0) is the single result set of the SELECT.
                    Helper.uzpildytiLentele(DataGridView1, ds.Tables(0))
                End Using
                ' The button is enabled again only here, after a successful read.
                btnIssaugotiSerijas.Enabled = True
            Catch ex As Exception
                ' Nothing was read, so a save, which first deletes every stored series, is stopped.
                btnIssaugotiSerijas.Enabled = False
                MessageBox.Show("Klaida skaitant iš serijų lentelės!")
            End Try
        End Using

    End Sub

    Private Sub DataGridView1_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles DataGridView1.DefaultValuesNeeded
        ' A row the user starts gets a number length of 6 by default. Clearing it saves NULL, by
        ' the rule used on save.
        e.Row.Cells("colNumerioIlgis").Value = 6
    End Sub
End Class
