' Sets up and checks the SQLite database that holds a registry of companies and a separate group
' of tables for each company, always connecting through My.Settings.connectionString.
' arEgzistuojaImoniuLentele reports whether the Imones registry table exists. SukurtiImoniuLentele
' creates that table and puts the file into WAL journaling. SukurtiLentelesImonei inserts one
' company into Imones and, inside a single transaction, creates that company's tables named with
' the new row id, seeds five VAT codes and copies bank rows from a grid. The id and table names
' are stored in EinamaImone, so Imones must already exist before SukurtiLentelesImonei runs,
' because its first insert targets it.
Imports System.Data.SQLite

Module Sql
    ''' <summary>
    ''' Module-level copies of the arguments of the latest SukurtiLentelesImonei call; they last for
    ''' the life of the process and are overwritten on every call, even one that later fails.
    ''' </summary>
    Private pavadinimas, imonesKodas, pvmKodas, adresas, telefonas, elPastas As String
    Private arFizinis As Boolean
    Private pasirasantysis, pasirasanciojoPareigos, kaipVadinti, kasYraKodasLT, kasYraKodasEN As String

    ''' <summary>
    ''' Returns True only when sqlite_master lists a table named Imones; a file that cannot be
    ''' opened ends the process, and a query error sends the user to the settings dialog before the
    ''' method returns False.
    ''' </summary>
    Public Function arEgzistuojaImoniuLentele() As Boolean
        Dim ar As Boolean = True

        ' Each call opens its own connection, and the Using block disposes it on every path,
        ' including the Return statements inside the inner Try.
        Using sqlitejungtis As SQLiteConnection = New SQLiteConnection(My.Settings.connectionString)
            Try
                sqlitejungtis.Open()
            Catch ex As Exception
                ' Failure to open is fatal: after the message, End stops the process at once, so
                ' the query below never runs on a closed connection.
                MessageBox.Show("Kritinė klaida. Nepavyko atidaryti duomenų bazės failo! Programa dabar užsidarys.")
                ar = False
                End
            End Try

            ' The query yields one row when the table exists and none otherwise, so HasRows below
            ' is the whole test; the $ prefix has no effect because the literal has no holes.
            Dim sql As String = $"SELECT name FROM sqlite_master WHERE type='table' AND name='Imones'"
            Using sqlkomanda As SQLiteCommand = New SQLiteCommand(sql, sqlitejungtis)
                Dim rd As SQLiteDataReader = Nothing
                Try
                    rd = sqlkomanda.ExecuteReader
                Catch ex As SQLiteException
                    ' A SQLiteException at this point means the file could be opened but not
                    ' queried as a database, so the user is told to choose another one.
                    MessageBox.Show("Pasirinktas DB failas neegzistuoja arba yra ne Inviare programos duomenų bazė! Pasirinkite duomenų bazę iš naujo.", "Klaida", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The dialog is modal, and Application.Exit only asks the application to
                    ' close, so execution still reaches the next Try with rd left as Nothing.
                    Nustatymai.ShowDialog()
                    Application.Exit()
                    ar = False
                End Try
                Try
                    ' When the query failed, rd is Nothing, so reading HasRows throws and the
                    ' catch returns ar, which the branch above already set to False.
                    If rd.HasRows Then
                        ar = True
                    Else
                        ar = False
                    End If
                    ' The reader is closed before returning so that the connection is disposed
                    ' with no reader still attached.
                    rd.Close()
                    Return ar
                Catch ex As Exception
                    Return ar
                End Try
            End Using
        End Using

        Return ar
    End Function

    ''' <summary>
    ''' Returns False on any failure and shows no message, including when Imones already exists,
    ''' because CREATE TABLE without IF NOT EXISTS then throws.
    ''' </summary>
    Public Function SukurtiImoniuLentele() As Boolean
        Dim ar As Boolean = True
        Using sqlitejungtis As SQLiteConnection = New SQLiteConnection(My.Settings.connectionString)
            Try
                sqlitejungtis.Open()
                ' A reader left open keeps its connection past Close (sqlite3_close_v2); in WAL mode,
                ' kept in the file, such a reader does not block the writers.
                Using wal As SQLiteCommand = New SQLiteCommand("PRAGMA journal_mode=WAL", sqlitejungtis)
                    ' journal_mode=WAL is stored in the database file, so it still applies to the
                    ' later connections opened by the other methods.
                    wal.ExecuteNonQuery()
                End Using
                ' kaipvadinti, kasyrakodasLT and kasyrakodasEN are NOT NULL, so
                ' SukurtiLentelesImonei must pass non-null values for them or its insert fails and
                ' everything is rolled back.
                Dim sql As String = $"CREATE TABLE Imones (id INTEGER PRIMARY KEY, pavadinimas TEXT NOT NULL, 
                                kodas TEXT NOT NULL, 
                                pvmkodas TEXT, adresas TEXT, telefonas TEXT, elpastas TEXT, arfizinisasmuo INTEGER NOT NULL,
                                pasirasantysis TEXT, pareigos TEXT, kaipvadinti TEXT NOT NULL, kasyrakodasLT TEXT NOT NULL, kasyrakodasEN TEXT NOT NULL)"
                Using sqlkomanda As SQLiteCommand = New SQLiteCommand(sql, sqlitejungtis)
                    sqlkomanda.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                ar = False
            End Try
        End Using
        Return ar
    End Function

    ''' <summary>
    ''' Inserts the company, then builds its tables in dependency order, seeds VAT codes and inserts
    ''' bank rows, all between BEGIN and COMMIT on one connection; returns True only if COMMIT ran.
    ''' </summary>
    Public Function SukurtiLentelesImonei(pavadinimas As String, imonesKodas As String, pvmKodas As String, adresas As String, telefonas As String, elPastas As String, arFizinis As Boolean, pasirasantysis As String, pasirasanciojoPareigos As String, kaipVadinti As String, kasYraKodasLT As String, kasYraKodasEN As String, bankuEilutes As DataGridViewRowCollection) As Boolean

        Sql.pavadinimas = pavadinimas
        Sql.imonesKodas = imonesKodas
        Sql.pvmKodas = pvmKodas
        Sql.adresas = adresas
        Sql.telefonas = telefonas
        Sql.elPastas = elPastas
        Sql.arFizinis = arFizinis
        Sql.pasirasantysis = pasirasantysis
        Sql.pasirasanciojoPareigos = pasirasanciojoPareigos
        Sql.kaipVadinti = kaipVadinti
        Sql.kasYraKodasLT = kasYraKodasLT
        Sql.kasYraKodasEN = kasYraKodasEN

        Dim ar As Boolean = True

        Using sqlitejungtis As SQLiteConnection = New SQLiteConnection(My.Settings.connectionString)
            Try
                sqlitejungtis.Open()
                ' One command object is reused for every statement, so its parameter collection
                ' has to be cleared whenever the placeholder names change.
                Using sqlkomanda As SQLiteCommand = New SQLiteCommand(sqlitejungtis)
                    Dim sql As String

                    ' The transaction is started in SQL text, and SQLite also rolls back CREATE
                    ' TABLE, so a failure anywhere leaves neither the Imones row nor any of the
                    ' new tables behind.
                    sql = "BEGIN TRANSACTION"
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()

                    ' RETURNING id makes ExecuteScalar below yield the key SQLite assigned to the
                    ' new row, so no second query is needed.
                    sql = $"INSERT INTO Imones (pavadinimas, kodas, pvmkodas, adresas, 
                                    telefonas, elpastas, arfizinisasmuo, pasirasantysis, pareigos, kaipvadinti, kasyrakodasLT, kasyrakodasEN)
                                    VALUES (@pavadinimas, @kodas, @pvmkodas, @adresas, @telefonas, @elpastas,
                                    @arfizinisasmuo, @pasirasantysis, @pareigos, @kaipvadinti, @kasyrakodasLT, @kasyrakodasEN) returning id"
                    sqlkomanda.CommandText = sql
                    sqlkomanda.Parameters.AddWithValue("@pavadinimas", pavadinimas)
                    sqlkomanda.Parameters.AddWithValue("@kodas", imonesKodas)
                    ' In VB, comparing a String to Nothing is also True for an empty string, so
                    ' both Nothing and "" store NULL in pvmkodas.
                    If pvmKodas = Nothing Then sqlkomanda.Parameters.AddWithValue("@pvmkodas", DBNull.Value) Else sqlkomanda.Parameters.AddWithValue("@pvmkodas", pvmKodas)
                    sqlkomanda.Parameters.AddWithValue("@adresas", adresas)
                    sqlkomanda.Parameters.AddWithValue("@telefonas", telefonas)
                    sqlkomanda.Parameters.AddWithValue("@elpastas", elPastas)
                    sqlkomanda.Parameters.AddWithValue("@arfizinisasmuo", arFizinis)
                    sqlkomanda.Parameters.AddWithValue("@pasirasantysis", pasirasantysis)
                    sqlkomanda.Parameters.AddWithValue("@pareigos", pasirasanciojoPareigos)
                    sqlkomanda.Parameters.AddWithValue("@kaipvadinti", kaipVadinti)
                    sqlkomanda.Parameters.AddWithValue("@kasyrakodasLT", kasYraKodasLT)
                    sqlkomanda.Parameters.AddWithValue("@kasyrakodasEN", kasYraKodasEN)

                    ' The new id becomes the suffix of every table name for this company: for
                    ' example, id 7 gives Gavejai_7, Fakturos_7, Pvm_7 and so on.
                    EinamaImone.ID = sqlkomanda.ExecuteScalar
                    EinamaImone.imonesKodas = imonesKodas
                    EinamaImone.gavejuLentele = "Gavejai_" & EinamaImone.ID
                    EinamaImone.fakturuLentele = "Fakturos_" & EinamaImone.ID
                    EinamaImone.fakturuDetalizacijuLentele = "FakturuDetalizacija_" & EinamaImone.ID
                    EinamaImone.bankuLentele = "Bankai_" & EinamaImone.ID
                    EinamaImone.GavejuBankuLentele = "GavejuBankai_" & EinamaImone.ID
                    EinamaImone.pvmLentele = "Pvm_" & EinamaImone.ID
                    EinamaImone.serijuLentele = "Serijos_" & EinamaImone.ID
                    ' All names are set before any CREATE runs, because the later statements refer
                    ' to each other's tables by these names.
                    EinamaImone.SpausdinamuBankuLentele = "SpausdinamiBankai_" & EinamaImone.ID

                    ' The Imones parameters would otherwise still be bound when the next
                    ' statements run.
                    sqlkomanda.Parameters.Clear()

                    ' Table names cannot be bound as parameters, so they are concatenated; they
                    ' consist only of fixed prefixes and the integer id.
                    sql = "CREATE TABLE " & EinamaImone.gavejuLentele & " (
                                id INTEGER PRIMARY KEY, pavadinimas TEXT NOT NULL, 
                                kodas TEXT, 
                                pvmkodas TEXT, adresas TEXT, telefonas TEXT, elpastas TEXT, arfizinisasmuo INTEGER DEFAULT 0,
                                pasirasantysis TEXT, pareigos TEXT, kaipvadinti TEXT)"
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()
                    'sukuriama pirkėjų lentelė.

                    sql = "CREATE TABLE " & EinamaImone.fakturuLentele & " (id INTEGER PRIMARY KEY, serija TEXT NOT NULL, 
                                numeris TEXT NOT NULL, pirkejas INTEGER, saskaitosdata TEXT NOT NULL, apmokejimodata TEXT, 
                                arapmoketa INTEGER, pastaba TEXT, sumabepvm INTEGER, pvm INTEGER, 
                                sumasupvm INTEGER, arkreditine INTEGER, valiuta TEXT, arpvmsf INTEGER, 
                                nuolaidafakturai INTEGER, arnuolaidaprocentine INTEGER, tikslumas INTEGER, 
                                arisankstine INTEGER, gpavadinimas TEXT, gkodas TEXT, gpvmkodas TEXT, 
                                gadresas TEXT, gtelefonas TEXT, gelpastas TEXT, garfizinisasmuo INTEGER, gpasirasantysis TEXT, 
                                gpareigos TEXT, gkaipvadinti TEXT, archyvuota INTEGER DEFAULT 0, pvmid INTEGER,
                                UNIQUE (serija, numeris), 
                                FOREIGN KEY (pirkejas) REFERENCES " & EinamaImone.gavejuLentele & " (id) ON DELETE SET NULL, 
                                FOREIGN KEY (pvmid) REFERENCES " & EinamaImone.pvmLentele & " (id) ON DELETE RESTRICT)"
                    ' UNIQUE (serija, numeris) rejects a repeated number within one series.
                    ' pirkejas becomes NULL when its buyer is deleted, while the g-prefixed
                    ' columns repeat the buyer's fields on the invoice row. The pvmid reference
                    ' may name the VAT table before it is created, because SQLite resolves foreign
                    ' key targets only when they are used.
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()

                    sql = "CREATE TABLE " & EinamaImone.fakturuDetalizacijuLentele & " (fakturosid INTEGER NOT NULL, eilutesnumeris INTEGER NOT NULL, 
                                pavadinimas TEXT NOT NULL, matavimovnt TEXT, 
                                kaina TEXT NOT NULL, nuolaidaeilutei INTEGER, kiekis INTEGER, arnuolaidaprocentine INTEGER, tikslumas INTEGER, 
                                PRIMARY KEY (fakturosid, eilutesnumeris), 
                                FOREIGN KEY (fakturosid) REFERENCES " & EinamaImone.fakturuLentele & " (id) ON DELETE CASCADE ON UPDATE CASCADE)"
                    ' The composite primary key allows one row per line number per invoice. Lines
                    ' are deleted with their invoice, and they follow any change to its id.
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()

                    sql = "CREATE TABLE " & EinamaImone.serijuLentele & " (
                        id INTEGER PRIMARY KEY, beserijos INTEGER, numerioilgis INTEGER, serija TEXT, aprasymas TEXT, naudotitikisankstinems INTEGER, 
                            naudotitiksuatvpvm INTEGER, naudotitikkreditinems INTEGER, 
                            UNIQUE(serija))"
                    ' UNIQUE(serija) still allows several rows with a NULL serija, because SQLite
                    ' treats NULLs as distinct in unique constraints.
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()

                    sql = "CREATE TABLE " & EinamaImone.bankuLentele & " (
                        id INTEGER PRIMARY KEY, pagrindinesaskaita INTEGER, spausdinti INTEGER, bankopavadinimas TEXT, bankosaskaita TEXT NOT NULL, bankokodas TEXT, swiftkodas TEXT, leikodas TEXT, 
                        bankoadresas TEXT)"
                    ' bankosaskaita is NOT NULL, so a grid row below with an empty account cell
                    ' makes its insert throw and rolls back the whole setup.
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()

                    sql = "CREATE TABLE " & EinamaImone.SpausdinamuBankuLentele & " (
                        id INTEGER PRIMARY KEY, fakturosid INTEGER, bankoid INTEGER, FOREIGN KEY (fakturosid) REFERENCES " & EinamaImone.fakturuLentele & " (id) ON DELETE CASCADE, 
                        FOREIGN KEY (bankoid) REFERENCES " & EinamaImone.bankuLentele & " (id) ON DELETE CASCADE)"
                    ' Links invoices to the banks printed on them; a link row is deleted when
                    ' either its invoice or its bank is deleted.
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()

                    sql = "CREATE TABLE " & EinamaImone.GavejuBankuLentele & " (
                        id INTEGER PRIMARY KEY, gavejoid INTEGER NOT NULL, bankopavadinimas TEXT, bankosaskaita TEXT NOT NULL, bankokodas TEXT, swiftkodas TEXT, 
                        leikodas TEXT, bankoadresas TEXT, FOREIGN KEY (gavejoid) REFERENCES " & EinamaImone.gavejuLentele & " (id))"
                    ' This foreign key has no ON DELETE action, so when foreign keys are enforced,
                    ' a buyer that still has bank rows here cannot be deleted.
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()

                    sql = "CREATE TABLE " & EinamaImone.pvmLentele & " (
                        id INTEGER PRIMARY KEY, pvmkodas TEXT NOT NULL, atvirkstinis INTEGER, aprasymas TEXT, tarifas INTEGER, spausdinti INTEGER, galiojanuo TEXT NOT NULL, galiojaiki TEXT, UNIQUE(pvmkodas))"
                    ' UNIQUE(pvmkodas) means the seed insert below fails if any code is repeated.
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()

                    ' A single INSERT with five VALUES tuples; the numeric suffixes keep the
                    ' placeholder names distinct within that one statement.
                    sql = "INSERT INTO " & EinamaImone.pvmLentele & " (pvmkodas, atvirkstinis, aprasymas, tarifas, spausdinti, galiojanuo, galiojaiki) VALUES (@pvmkodas1, @atvirkstinis1, @aprasymas1, @tarifas1, @spausdinti1, @galiojanuo1, @galiojaiki1), 
                        (@pvmkodas2, @atvirkstinis2, @aprasymas2, @tarifas2, @spausdinti2, @galiojanuo2, @galiojaiki2), (@pvmkodas3, @atvirkstinis3, @aprasymas3, @tarifas3, @spausdinti3, @galiojanuo3, @galiojaiki3), 
                        (@pvmkodas4, @atvirkstinis4, @aprasymas4, @tarifas4, @spausdinti4, @galiojanuo4, @galiojaiki4), (@pvmkodas5, @atvirkstinis5, @aprasymas5, @tarifas5, @spausdinti5, @galiojanuo5, @galiojaiki5)"
                    sqlkomanda.CommandText = sql

                    ' The five seed rows below are bound in the same order as the tuples above,
                    ' suffix n feeding tuple n.
                    sqlkomanda.Parameters.AddWithValue("@pvmkodas1", "NEPVMOBJEKTAS")
                    sqlkomanda.Parameters.AddWithValue("@atvirkstinis1", 0)
                    sqlkomanda.Parameters.AddWithValue("@aprasymas1", "Ne PVM objektas.")
                    sqlkomanda.Parameters.AddWithValue("@tarifas1", DBNull.Value)
                    sqlkomanda.Parameters.AddWithValue("@spausdinti1", 1)
                    sqlkomanda.Parameters.AddWithValue("@galiojanuo1", "2021-01-01")
                    sqlkomanda.Parameters.AddWithValue("@galiojaiki1", "")

                    sqlkomanda.Parameters.AddWithValue("@pvmkodas2", "PVM1")
                    sqlkomanda.Parameters.AddWithValue("@atvirkstinis2", 0)
                    sqlkomanda.Parameters.AddWithValue("@aprasymas2", "Standartinis tarifas. Šalies teritorijoje patiektos prekės ir/ar suteiktos paslaugos (LR PVMĮ 19 str. 1 dalis)")
                    sqlkomanda.Parameters.AddWithValue("@tarifas2", 2100)
                    sqlkomanda.Parameters.AddWithValue("@spausdinti2", 0)
                    sqlkomanda.Parameters.AddWithValue("@galiojanuo2", "2021-01-01")
                    sqlkomanda.Parameters.AddWithValue("@galiojaiki2", "")

                    sqlkomanda.Parameters.AddWithValue("@pvmkodas3", "PVM5")
                    sqlkomanda.Parameters.AddWithValue("@atvirkstinis3", 0)
                    sqlkomanda.Parameters.AddWithValue("@aprasymas3", "Atvejai, kai prekių tiekimas ir paslaugų teikimas neapmokestinamas PVM (PVMĮ 20–33 ir 112 straipsniai)")
                    sqlkomanda.Parameters.AddWithValue("@tarifas3", 0)
                    sqlkomanda.Parameters.AddWithValue("@spausdinti3", 1)
                    sqlkomanda.Parameters.AddWithValue("@galiojanuo3", "2021-01-01")
                    sqlkomanda.Parameters.AddWithValue("@galiojaiki3", "")

                    sqlkomanda.Parameters.AddWithValue("@pvmkodas4", "PVM25")
                    sqlkomanda.Parameters.AddWithValue("@atvirkstinis4", 1)
                    sqlkomanda.Parameters.AddWithValue("@aprasymas4", "Atvirkštinis PVM. Atvejai, kai pirkėjas išskaito ir sumoka PVM už jam tiekiamas prekes ar teikiamas paslaugas (PVMĮ 96 straipsnis)")
                    sqlkomanda.Parameters.AddWithValue("@tarifas4", 2100)
                    sqlkomanda.Parameters.AddWithValue("@spausdinti4", 1)
                    sqlkomanda.Parameters.AddWithValue("@galiojanuo4", "2021-01-01")
                    sqlkomanda.Parameters.AddWithValue("@galiojaiki4", "")

                    sqlkomanda.Parameters.AddWithValue("@pvmkodas5", "PVM2")
                    sqlkomanda.Parameters.AddWithValue("@atvirkstinis5", 0)
                    sqlkomanda.Parameters.AddWithValue("@aprasymas5", "Šalies teritorijoje patiektos prekės ir / ar suteiktos paslaugos (PVMĮ 19 str. 3 dalis)")
                    sqlkomanda.Parameters.AddWithValue("@tarifas5", 900)
                    sqlkomanda.Parameters.AddWithValue("@spausdinti5", 1)
                    sqlkomanda.Parameters.AddWithValue("@galiojanuo5", "2021-01-01")
                    sqlkomanda.Parameters.AddWithValue("@galiojaiki5", "")

                    ' One execution inserts all five VAT rows.
                    sqlkomanda.ExecuteNonQuery()

                    ' Bank rows come straight from the caller's grid; the IsNewRow check skips the
                    ' empty row the grid keeps for new entries.
                    For Each sk As DataGridViewRow In bankuEilutes

                        If sk.IsNewRow = False Then
                            ' Each row re-adds the same placeholder names, so the previous row's
                            ' values must be removed first.
                            sqlkomanda.Parameters.Clear()

                            ' The text is the same for every row and is only reassigned because
                            ' CommandText was last the VAT insert.
                            sql = "INSERT INTO " & EinamaImone.bankuLentele & " (pagrindinesaskaita, spausdinti, bankopavadinimas, bankosaskaita, bankokodas, swiftkodas, leikodas, bankoadresas) 
                                    VALUES (@pagrindinesaskaita, @spausdinti, @bankopavadinimas, @bankosaskaita, @bankokodas, @swiftkodas, @leikodas, @bankoadresas)"
                            sqlkomanda.CommandText = sql

                            ' Checkbox cells map to integers: an untouched cell (Nothing) stores
                            ' 0, a True value stores 1 and False stores 0.
                            If Not sk.Cells("colPagrindine").Value Is Nothing Then
                                Dim p As Integer
                                If sk.Cells("colPagrindine").Value = True Then p = 1 Else p = 0
                                sqlkomanda.Parameters.AddWithValue("@pagrindinesaskaita", p)
                            Else
                                sqlkomanda.Parameters.AddWithValue("@pagrindinesaskaita", 0)
                            End If

                            If Not sk.Cells("colSpausdinti").Value Is Nothing Then
                                Dim p As Integer
                                If sk.Cells("colSpausdinti").Value = True Then p = 1 Else p = 0
                                sqlkomanda.Parameters.AddWithValue("@spausdinti", p)
                            Else
                                sqlkomanda.Parameters.AddWithValue("@spausdinti", 0)
                            End If

                            ' Text cells are trimmed before storing, and an empty cell (Nothing)
                            ' is stored as NULL; the same pattern repeats for each column below.
                            If Not sk.Cells("colPavadinimas").Value Is Nothing Then
                                sqlkomanda.Parameters.AddWithValue("@bankopavadinimas", sk.Cells("colPavadinimas").Value.ToString.Trim)
                            Else
                                sqlkomanda.Parameters.AddWithValue("@bankopavadinimas", DBNull.Value)
                            End If

                            If Not sk.Cells("colSaskaita").Value Is Nothing Then
                                sqlkomanda.Parameters.AddWithValue("@bankosaskaita", sk.Cells("colSaskaita").Value.ToString.Trim)
                            Else
                                sqlkomanda.Parameters.AddWithValue("@bankosaskaita", DBNull.Value)
                            End If

                            If Not sk.Cells("colKodas").Value Is Nothing Then
                                sqlkomanda.Parameters.AddWithValue("@bankokodas", sk.Cells("colKodas").Value.ToString.Trim)
                            Else
                                sqlkomanda.Parameters.AddWithValue("@bankokodas", DBNull.Value)
                            End If

                            If Not sk.Cells("colSwift").Value Is Nothing Then
                                sqlkomanda.Parameters.AddWithValue("@swiftkodas", sk.Cells("colSwift").Value.ToString.Trim)
                            Else
                                sqlkomanda.Parameters.AddWithValue("@swiftkodas", DBNull.Value)
                            End If

                            If Not sk.Cells("colLei").Value Is Nothing Then
                                sqlkomanda.Parameters.AddWithValue("@leikodas", sk.Cells("colLei").Value.ToString.Trim)
                            Else
                                sqlkomanda.Parameters.AddWithValue("@leikodas", DBNull.Value)
                            End If

                            If Not sk.Cells("colAdresas").Value Is Nothing Then
                                sqlkomanda.Parameters.AddWithValue("@bankoadresas", sk.Cells("colAdresas").Value.ToString.Trim)
                            Else
                                sqlkomanda.Parameters.AddWithValue("@bankoadresas", DBNull.Value)
                            End If

                            ' Runs once per grid row that is not the new-entry row; a grid with
                            ' only that row inserts no banks.
                            sqlkomanda.ExecuteNonQuery()

                        End If

                    Next
                    ' COMMIT is reached only after every statement above has succeeded, which is
                    ' the only path that keeps ar True.
                    sql = "COMMIT"
                    sqlkomanda.CommandText = sql
                    sqlkomanda.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                ' Any exception, from opening the file through the last bank insert, is shown to
                ' the user as its raw message.
                MessageBox.Show(ex.Message)
                ar = False
                ' ROLLBACK runs on the same connection so that it ends the transaction begun
                ' above, when it was begun.
                Dim sql As String = "ROLLBACK"
                Using sqlkomanda As SQLiteCommand = New SQLiteCommand(sql, sqlitejungtis)
                    ' AutoCommit is False only while a transaction is open, so no ROLLBACK is sent
                    ' when the failure happened before BEGIN, such as when Open failed.
                    If sqlitejungtis.State = ConnectionState.Open AndAlso Not sqlitejungtis.AutoCommit Then sqlkomanda.ExecuteNonQuery()
                End Using
            End Try

        End Using

        ' False whenever the catch ran; by then the transaction was rolled back on the connection
        ' if one had been started.
        Return ar
    End Function

End Module
