''' <summary>
''' Holds one company's details and its bank rows, and saves them to the Imones table and to the
''' per-company bank table named by EinamaImone.bankuLentele. The constructor loads every field and
''' converts the Boolean flag to 1 or 0. atnaujinti rewrites the company row and replaces all bank
''' rows inside one explicit transaction, while iterptiIDB inserts only the company row. Gavejas
''' overrides both save methods to write recipient tables instead. IstrintiImone removes a company
''' together with its tables named by a numeric suffix; the remaining methods read company names,
''' the company list and the code labels into EinamaImone.
''' </summary>
Public Class Imone

    ''' <summary>
    ''' The constructor stores 1 or 0 here rather than the Boolean, and both save paths bind it as
    ''' is to arfizinisasmuo.
    ''' </summary>
    Friend arFizinis As Integer
    Friend kaipVadinti As String
    Friend ID As String
    Friend pavadinimas As String
    Friend pasirasantysis As String
    Friend pasirasanciojoPareigos As String
    Friend kodas As String
    Friend pvmKodas As String
    Friend adresas As String
    Friend telefonas As String
    Friend elPastas As String
    ''' <summary>
    ''' Both labels are written to kasyrakodasLT and kasyrakodasEN by the save methods and loaded
    ''' into EinamaImone by NustatytiKoduPavadinimus, which falls back to the values noted beside
    ''' these fields.
    ''' </summary>
    Friend kasYraKodasLT As String '"Kodas"
    Friend kasYraKodasEN As String '"Code"
    ''' <summary>
    ''' Rows of a bank grid, read only when a save runs, so the grid must still hold the rows to
    ''' store at that moment. Cell lookups use column names such as colSaskaita, which the grid must
    ''' have.
    ''' </summary>
    Friend bankuEilutes As DataGridViewRowCollection

    Sub New()
    End Sub
    ''' <summary>
    ''' Copies every argument into its field, turning arFizinis into 1 or 0. bankuEilutes may be any
    ''' grid's rows, but atnaujinti and irasytiBankus expect the column names they look up.
    ''' </summary>
    Sub New(pavadinimas As String, kodas As String, pvmKodas As String, adresas As String,
            telefonas As String, elPastas As String, arFizinis As Boolean, pasirasantysis As String,
            pasirasanciojoPareigos As String, kaipVadinti As String, bankuEilutes As DataGridViewRowCollection, ID As String,
            kasYraKodasLT As String, kasYraKodasEN As String)
        Me.ID = ID
        Me.pavadinimas = pavadinimas
        Me.kodas = kodas
        Me.pvmKodas = pvmKodas
        Me.adresas = adresas
        Me.telefonas = telefonas
        Me.elPastas = elPastas
        If arFizinis Then
            Me.arFizinis = 1
        Else
            Me.arFizinis = 0
        End If
        Me.pasirasantysis = pasirasantysis
        Me.pasirasanciojoPareigos = pasirasanciojoPareigos
        Me.kaipVadinti = kaipVadinti
        Me.kasYraKodasLT = kasYraKodasLT
        Me.kasYraKodasEN = kasYraKodasEN
        Me.bankuEilutes = bankuEilutes
    End Sub

    ''' <summary>
    ''' Rewrites the company row and replaces every row of EinamaImone.bankuLentele in one
    ''' transaction, so on any error none of the changes remain. The error text is shown in a
    ''' message box and False is returned.
    ''' </summary>
    Friend Overridable Function atnaujinti() As Boolean

        atnaujinti = True

        Using cnn As SQLite.SQLiteConnection =
            New SQLite.SQLiteConnection(My.Settings.connectionString)
            ' The transaction is opened with plain SQL on the same command that every later step
            ' reuses, so all statements share one connection and one transaction.
            Dim strSql As String = "BEGIN TRANSACTION"
            Using cmd As New SQLite.SQLiteCommand(strSql, cnn)
                Try
                    cmd.Connection.Open()
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    ' This statement targets the fixed Imones table, while the bank rows go to the
                    ' per-company table named by EinamaImone.
                    strSql = "UPDATE Imones SET pavadinimas = @pavadinimas, kodas = @kodas, 
                    pvmkodas = @pvmkodas, adresas = @adresas, telefonas = @telefonas, elpastas = @elpastas, 
                    arfizinisasmuo = @arfizinisasmuo, pasirasantysis = @pasirasantysis, pareigos = @pareigos, kaipvadinti = @kaipvadinti, 
                    kasyrakodasLT = @kasyrakodasLT, kasyrakodasEN = @kasyrakodasEN WHERE id = @id"
                    cmd.CommandText = strSql
                    cmd.Parameters.AddWithValue("@id", Me.ID)
                    cmd.Parameters.AddWithValue("@pavadinimas", pavadinimas)
                    cmd.Parameters.AddWithValue("@kodas", kodas)
                    cmd.Parameters.AddWithValue("@pvmkodas", pvmKodas)
                    cmd.Parameters.AddWithValue("@adresas", adresas)
                    cmd.Parameters.AddWithValue("@telefonas", telefonas)
                    cmd.Parameters.AddWithValue("@elpastas", elPastas)
                    cmd.Parameters.AddWithValue("@arfizinisasmuo", arFizinis)
                    cmd.Parameters.AddWithValue("@pasirasantysis", pasirasantysis)
                    cmd.Parameters.AddWithValue("@pareigos", pasirasanciojoPareigos)
                    cmd.Parameters.AddWithValue("@kaipvadinti", kaipVadinti)
                    cmd.Parameters.AddWithValue("@kasyrakodasLT", kasYraKodasLT)
                    cmd.Parameters.AddWithValue("@kasyrakodasEN", kasYraKodasEN)
                    cmd.ExecuteNonQuery()
                    ' Clearing here keeps the company parameters off the DELETE that follows.
                    cmd.Parameters.Clear()

                    strSql = "DELETE FROM " & EinamaImone.bankuLentele
                    cmd.CommandText = strSql
                    ' With no WHERE clause, the whole table named by EinamaImone.bankuLentele is
                    ' emptied and then refilled from the grid, so an empty grid leaves it empty.
                    cmd.ExecuteNonQuery()

                    For Each eil As DataGridViewRow In bankuEilutes
                        ' The grid's blank row for new entries is skipped.
                        If Not eil.IsNewRow Then
                            ' Parameters are cleared first so each row binds only its own eight
                            ' values.
                            cmd.Parameters.Clear()
                            strSql = "INSERT INTO " & EinamaImone.bankuLentele & " (pagrindinesaskaita, spausdinti, bankopavadinimas, bankosaskaita, bankokodas, swiftkodas, leikodas, bankoadresas) 
                                    VALUES (@pagrindinesaskaita, @spausdinti, @bankopavadinimas, @bankosaskaita, @bankokodas, @swiftkodas, @leikodas, @bankoadresas)"
                            cmd.CommandText = strSql
                            ' Flag cells are stored as 1 when ticked, else 0; filled text cells as
                            ' their ToString text and empty ones as "".
                            If (eil.Cells("colPagrindine").Value IsNot Nothing) Then
                                cmd.Parameters.AddWithValue("@pagrindinesaskaita", If(eil.Cells("colPagrindine").Value, 1, 0))
                            Else
                                cmd.Parameters.AddWithValue("@pagrindinesaskaita", 0)
                            End If

                            If (eil.Cells("colSpausdinti").Value IsNot Nothing) Then
                                cmd.Parameters.AddWithValue("@spausdinti", If(eil.Cells("colSpausdinti").Value, 1, 0))
                            Else
                                cmd.Parameters.AddWithValue("@spausdinti", 0)
                            End If

                            If (eil.Cells("colBankoPavadinimas").Value IsNot Nothing) Then
                                cmd.Parameters.AddWithValue("@bankopavadinimas", eil.Cells("colBankoPavadinimas").Value.ToString)
                            Else
                                cmd.Parameters.AddWithValue("@bankopavadinimas", "")
                            End If

                            If (eil.Cells("colSaskaita").Value IsNot Nothing) Then
                                cmd.Parameters.AddWithValue("@bankosaskaita", eil.Cells("colSaskaita").Value.ToString)
                            Else
                                cmd.Parameters.AddWithValue("@bankosaskaita", "")
                            End If

                            If (eil.Cells("colKodas").Value IsNot Nothing) Then
                                cmd.Parameters.AddWithValue("@bankokodas", eil.Cells("colKodas").Value.ToString)
                            Else
                                cmd.Parameters.AddWithValue("@bankokodas", "")
                            End If

                            If (eil.Cells("colSwift").Value IsNot Nothing) Then
                                cmd.Parameters.AddWithValue("@swiftkodas", eil.Cells("colSwift").Value.ToString)
                            Else
                                cmd.Parameters.AddWithValue("@swiftkodas", "")
                            End If

                            If (eil.Cells("colLei").Value IsNot Nothing) Then
                                cmd.Parameters.AddWithValue("@leikodas", eil.Cells("colLei").Value.ToString)
                            Else
                                cmd.Parameters.AddWithValue("@leikodas", "")
                            End If

                            If (eil.Cells("colAdresas").Value IsNot Nothing) Then
                                cmd.Parameters.AddWithValue("@bankoadresas", eil.Cells("colAdresas").Value.ToString)
                            Else
                                cmd.Parameters.AddWithValue("@bankoadresas", "")
                            End If

                            cmd.ExecuteNonQuery()
                        End If
                    Next

                    ' COMMIT makes the update, the delete and every insert visible at once.
                    strSql = "COMMIT"
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    ' Only a transaction that was begun is rolled back.
                    strSql = "ROLLBACK"
                    cmd.CommandText = strSql
                    ' AutoCommit is False only while a transaction is open, so a failure in Open
                    ' or in BEGIN itself skips a ROLLBACK that would raise a second error inside
                    ' the Catch.
                    If cnn.State = ConnectionState.Open AndAlso Not cnn.AutoCommit Then cmd.ExecuteNonQuery()

                    MessageBox.Show(ex.Message)
                    atnaujinti = False
                End Try
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Inserts only the company row, outside any transaction; it writes no bank rows and does not
    ''' set ID. Errors turn the result False with no message.
    ''' </summary>
    Friend Overridable Function iterptiIDB() As Boolean

        iterptiIDB = True
        Using cnn As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Dim cmdText As String = "INSERT INTO Imones (pavadinimas, kodas, pvmkodas, adresas, telefonas, 
                                    elpastas, arfizinisasmuo, pasirasantysis, pareigos, kaipvadinti, kasyrakodasLT, kasyrakodasEN)
                                    VALUES (@pavadinimas, @kodas, @pvmkodas, @adresas, @telefonas, @elpastas,
                                    @arfizinisasmuo, @pasirasantysis, @pareigos, @kaipvadinti, @kasyrakodasLT, @kasyrakodasEN)"
                Using cmd As New SQLite.SQLiteCommand(cmdText, cnn)
                    cmd.Parameters.AddWithValue("@pavadinimas", pavadinimas)
                    cmd.Parameters.AddWithValue("@kodas", kodas)
                    cmd.Parameters.AddWithValue("@pvmkodas", pvmKodas)
                    cmd.Parameters.AddWithValue("@adresas", adresas)
                    cmd.Parameters.AddWithValue("@telefonas", telefonas)
                    cmd.Parameters.AddWithValue("@elpastas", elPastas)
                    cmd.Parameters.AddWithValue("@arfizinisasmuo", arFizinis)
                    cmd.Parameters.AddWithValue("@pasirasantysis", pasirasantysis)
                    cmd.Parameters.AddWithValue("@pareigos", pasirasanciojoPareigos)
                    cmd.Parameters.AddWithValue("@kaipvadinti", kaipVadinti)
                    cmd.Parameters.AddWithValue("@kasyrakodasLT", kasYraKodasLT)
                    cmd.Parameters.AddWithValue("@kasyrakodasEN", kasYraKodasEN)

                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                iterptiIDB = False
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Returns True only when the company row and all eight per-company tables are removed;
    ''' otherwise everything is rolled back and False is returned.
    ''' </summary>
    Friend Function IstrintiImone(trinamosImonesID As String)
        IstrintiImone = False
        Dim tikrinamasID As Long
        ' The ID is spliced into the DROP TABLE names below, so only text that parses as a Long
        ' goes further; anything else returns False before touching the database.
        If Not Long.TryParse(trinamosImonesID, tikrinamasID) Then Return False
        Using cnn As SQLite.SQLiteConnection =
                New SQLite.SQLiteConnection("URI=file:" & My.Settings.dbPath & ";foreign keys=False;")
            Dim strSql As String
            Try
                cnn.Open()

                strSql = "BEGIN TRANSACTION"
                Using cmd As New SQLite.SQLiteCommand(strSql, cnn)
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "DELETE FROM Imones WHERE id=@id"
                    cmd.CommandText = strSql
                    cmd.Parameters.AddWithValue("@id", trinamosImonesID)
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()

                    ' Each table name is the base name plus the company id, for example id 7 gives
                    ' Gavejai_7. A missing table makes DROP TABLE fail, and the Catch then rolls
                    ' back the whole deletion, including the Imones row.
                    strSql = "DROP TABLE Gavejai_" & trinamosImonesID
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "DROP TABLE Fakturos_" & trinamosImonesID
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "DROP TABLE FakturuDetalizacija_" & trinamosImonesID
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "DROP TABLE Bankai_" & trinamosImonesID
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "DROP TABLE SpausdinamiBankai_" & trinamosImonesID
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "DROP TABLE GavejuBankai_" & trinamosImonesID
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "DROP TABLE Pvm_" & trinamosImonesID
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "DROP TABLE Serijos_" & trinamosImonesID
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()

                    strSql = "COMMIT"
                    cmd.CommandText = strSql
                    cmd.ExecuteNonQuery()
                End Using
                ' Set only after COMMIT has run.
                IstrintiImone = True
            Catch ex As Exception
                strSql = "ROLLBACK"
                Using cmd As New SQLite.SQLiteCommand(strSql, cnn)
                    ' SQLite can roll back DROP TABLE, so the ROLLBACK restores the row and the
                    ' tables dropped so far.
                    If cnn.State = ConnectionState.Open AndAlso Not cnn.AutoCommit Then cmd.ExecuteNonQuery()
                End Using
                IstrintiImone = False
                Exit Function
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns Nothing when Imones has no rows; otherwise it returns one array per company with id,
    ''' kodas and pavadinimas in slots 0 to 2. Each array has four slots, and the last is left
    ''' Nothing. Errors are rethrown, unlike in the other readers.
    ''' </summary>
    Friend Function gautiImoniuSarasa() As List(Of String())
        gautiImoniuSarasa = Nothing
        Using cnn As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Dim cmdText As String = "SELECT id, kodas, pavadinimas FROM Imones"
                Using cmd As New SQLite.SQLiteCommand(cmdText, cnn)
                    Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader()

                    'yra duomenys 
                    If dr.HasRows Then
                        gautiImoniuSarasa = New List(Of String())

                        While dr.Read()
                            Dim sarasas As String() = New String(3) {}
                            sarasas(0) = dr.GetValue(0).ToString
                            sarasas(1) = dr.GetValue(1).ToString
                            sarasas(2) = dr.GetValue(2).ToString
                            gautiImoniuSarasa.Add(sarasas)
                        End While
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
                Throw
            Finally
                ' Finally closes the connection even when rethrowing; the Using block disposes it
                ' as well.
                cnn.Close()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the name for the id, or Nothing when no row matches or an error is caught; a DBNull
    ''' name comes back as an empty string through ToString.
    ''' </summary>
    Friend Function GautiImonesPavadinima(id As String) As String
        Using cnn As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Dim cmdText As String = "Select pavadinimas FROM Imones WHERE id=@id"
                Using cmd As New SQLite.SQLiteCommand(cmdText, cnn)
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = cmdText
                    cmd.Connection = cnn
                    cmd.Parameters.AddWithValue("@id", id)
                    Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader()
                    If dr.HasRows Then
                        dr.Read()
                        Dim result = dr.GetValue(0).ToString()
                        dr.Close()
                        Return result
                    Else
                        Return Nothing
                    End If
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Shared. Loads the two code labels for EinamaImone.ID into EinamaImone, falling back to Kodas
    ''' and Code when Imones has no such row. An error leaves both fields unchanged.
    ''' </summary>
    Public Shared Sub NustatytiKoduPavadinimus()
        Using cnn As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Dim words(2) As String
                Dim cmdText As String = "SELECT kasyrakodasLT, kasyrakodasEN FROM Imones WHERE id=@id"
                Using cmd As New SQLite.SQLiteCommand(cmdText, cnn)
                    cmd.Parameters.AddWithValue("@id", EinamaImone.ID)
                    Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader()
                    'jei tokios imones nera (pirma kart atidaromas kodas)
                    If dr.HasRows Then
                        dr.Read()
                        ' A NULL column becomes an empty string here, not the fallback label.
                        words(0) = dr.GetValue(0).ToString
                        words(1) = dr.GetValue(1).ToString
                        dr.Close()
                    Else
                        words(0) = "Kodas"
                        words(1) = "Code"
                    End If
                    EinamaImone.kasYraKodasLT = words(0)
                    EinamaImone.kasYraKodasEN = words(1)

                End Using
            Catch ex As Exception
            End Try
        End Using
    End Sub

End Class
