''' <summary>
''' Saves recipients to the table named by EinamaImone.gavejuLentele and their bank rows to
''' EinamaImone.GavejuBankuLentele, linked by gavejoid. The constructor fills the fields inherited
''' from Imone. iterptiIDB or atnaujinti writes the recipient row, then calls irasytiBankus on the
''' same open connection to replace its bank rows from bankuEilutes, so Me.ID must be set before
''' that call. The lookup, delete and search methods use only their arguments, each opens its own
''' connection, and each turns an error into a default result.
''' </summary>
Public Class Gavejas
    Inherits Imone

    ''' <summary>
    ''' Leaves every field at its default. gautiGavejaPagalID, gautiPavadinimaPagalKoda and
    ''' trintiPagalID read only their arguments, so they work on an object built this way.
    ''' </summary>
    Sub New()
    End Sub
    ''' <summary>
    ''' Passes Nothing for both code labels, which the recipient statements never write. The default
    ''' empty ID suits a recipient not yet inserted; iterptiIDB replaces it with the new row id.
    ''' </summary>
    Sub New(ByVal pavadinimas As String, ByVal kodas As String, ByVal pvmKodas As String, ByVal adresas As String,
            ByVal telefonas As String, ByVal elPastas As String, ByVal arFizinis As Boolean, pasirasantysis As String,
            pasirasanciojoPareigos As String, kaipVadinti As String, bankuEilutes As DataGridViewRowCollection, Optional ID As String = "")
        MyBase.New(pavadinimas, kodas, pvmKodas, adresas, telefonas, elPastas, arFizinis,
            pasirasantysis, pasirasanciojoPareigos, kaipVadinti, bankuEilutes, ID, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes the recipient's own columns, then its bank rows in bankuEilutes under its new id. Any
    ''' error gives False with no message, so callers must check the result.
    ''' </summary>
    Friend Overrides Function iterptiIDB() As Boolean

        iterptiIDB = True
        Using cnn As New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                ' The table name is spliced in from EinamaImone, so the same code writes into
                ' whichever company's recipient table is current; every value goes through a
                ' parameter.
                Dim cmdText As String = "INSERT INTO " & EinamaImone.gavejuLentele & " (pavadinimas, kodas, pvmkodas, adresas, 
                                    telefonas, elpastas, arfizinisasmuo, pasirasantysis, pareigos, kaipvadinti)
                                    VALUES (@pavadinimas, @kodas, @pvmkodas, @adresas, @telefonas, @elpastas,
                                    @arfizinisasmuo, @pasirasantysis, @pareigos, @kaipvadinti)"
                Using cmd As New SQLite.SQLiteCommand(cmdText, cnn)
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = cmdText
                    cmd.Connection = cnn
                    cmd.Parameters.AddWithValue("@pavadinimas", pavadinimas)
                    cmd.Parameters.AddWithValue("@kodas", kodas)
                    cmd.Parameters.AddWithValue("@pvmkodas", pvmKodas)
                    cmd.Parameters.AddWithValue("@adresas", adresas)
                    cmd.Parameters.AddWithValue("@telefonas", telefonas)
                    cmd.Parameters.AddWithValue("@elpastas", elPastas)
                    ' arFizinis holds 1 or 0, set by the Imone constructor from the Boolean
                    ' argument.
                    cmd.Parameters.AddWithValue("@arfizinisasmuo", arFizinis)
                    cmd.Parameters.AddWithValue("@pasirasantysis", pasirasantysis)
                    cmd.Parameters.AddWithValue("@pareigos", pasirasanciojoPareigos)
                    cmd.Parameters.AddWithValue("@kaipvadinti", kaipVadinti)

                    cmd.ExecuteNonQuery()
                    ' LastInsertRowId belongs to this connection, so it must be read here, before
                    ' irasytiBankus keys every bank row on Me.ID. The Long is stored as text in
                    ' the String field.
                    Me.ID = cnn.LastInsertRowId
                End Using
                ' Runs on the same open connection without a transaction, so if a bank row fails,
                ' the recipient row stays written while the method returns False.
                irasytiBankus(cnn)
            Catch ex As Exception
                iterptiIDB = False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Matches on Me.ID and replaces that recipient's bank rows. An ID with no matching row updates
    ''' nothing and still returns True, because the affected-row count is not checked. Errors return
    ''' False silently.
    ''' </summary>
    Friend Overrides Function atnaujinti() As Boolean
        atnaujinti = True
        Using cnn As New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Dim cmdText As String = "UPDATE " & EinamaImone.gavejuLentele & " SET pavadinimas = @pavadinimas,
                    kodas = @kodas,
                    pvmkodas = @pvmkodas, adresas = @adresas, telefonas = @telefonas, elpastas = @elpastas, 
                    arfizinisasmuo = @arfizinisasmuo, pasirasantysis = @pasirasantysis, pareigos = @pareigos, kaipvadinti = @kaipvadinti
                    WHERE ID = @ID"
                Using cmd As New SQLite.SQLiteCommand(cmdText, cnn)
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = cmdText
                    cmd.Connection = cnn
                    cmd.Parameters.AddWithValue("@ID", Me.ID)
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

                    cmd.ExecuteNonQuery()
                End Using
                ' Replaces the bank rows for Me.ID whether or not the UPDATE matched a row. A
                ' failure here comes after the recipient row has already changed.
                irasytiBankus(cnn)
            Catch ex As Exception
                atnaujinti = False
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Replaces the bank rows stored for Me.ID with the rows of bankuEilutes, the grid's placeholder
    ''' row for new entries skipped; an empty cell is stored as "".
    ''' </summary>
    Private Sub irasytiBankus(cnn As SQLite.SQLiteConnection)
        ' Deleting first means saving the same recipient twice does not duplicate bank rows; an
        ' empty grid leaves the recipient with none.
        Using cmd As New SQLite.SQLiteCommand("DELETE FROM " & EinamaImone.GavejuBankuLentele & " WHERE gavejoid = @gavejoid", cnn)
            cmd.Parameters.AddWithValue("@gavejoid", Me.ID)
            cmd.ExecuteNonQuery()
            ' The command is reused with only its text changed. The @gavejoid left over from the
            ' delete is dropped by the Clear at the start of each row.
            cmd.CommandText = "INSERT INTO " & EinamaImone.GavejuBankuLentele & " (gavejoid, bankopavadinimas, bankosaskaita, bankokodas, swiftkodas, leikodas, bankoadresas)
                VALUES (@gavejoid, @bankopavadinimas, @bankosaskaita, @bankokodas, @swiftkodas, @leikodas, @bankoadresas)"
            For Each eil As DataGridViewRow In bankuEilutes
                If Not eil.IsNewRow Then
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@gavejoid", Me.ID)
                    ' If() turns a Nothing cell into "". A DBNull value passes through, but its
                    ' ToString also yields "", so both empty cases store an empty string.
                    cmd.Parameters.AddWithValue("@bankopavadinimas", If(eil.Cells("colPavadinimas").Value, "").ToString)
                    cmd.Parameters.AddWithValue("@bankosaskaita", If(eil.Cells("colSaskaita").Value, "").ToString)
                    cmd.Parameters.AddWithValue("@bankokodas", If(eil.Cells("colKodas").Value, "").ToString)
                    cmd.Parameters.AddWithValue("@swiftkodas", If(eil.Cells("colSwift").Value, "").ToString)
                    cmd.Parameters.AddWithValue("@leikodas", If(eil.Cells("colLei").Value, "").ToString)
                    cmd.Parameters.AddWithValue("@bankoadresas", If(eil.Cells("colAdresas").Value, "").ToString)
                    cmd.ExecuteNonQuery()
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Returns an 11-slot array filled by GetValues in the table's column order, so callers index
    ''' it by column position. Slots past the column count stay Nothing, and when no row matches or
    ''' an error is caught, every slot is Nothing.
    ''' </summary>
    Function gautiGavejaPagalID(ByVal id As String) As Object()
        Dim gavejas As Object() = New Object(10) {}
        Using cnn As New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Dim cmdText As String = "SELECT * FROM " & EinamaImone.gavejuLentele & " WHERE ID=@ID"
                Using cmd As New SQLite.SQLiteCommand(cmdText, cnn)
                    cmd.Parameters.AddWithValue("@ID", id)
                    Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader()
                    ' Read is called before HasRows is checked; HasRows reports whether the query
                    ' returned rows at all, so a missing ID skips GetValues.
                    dr.Read()
                    If dr.HasRows Then
                        dr.GetValues(gavejas)
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
            End Try
        End Using
        Return gavejas
    End Function

    ''' <summary>
    ''' Returns the name of the first row with the given code, or String.Empty when none matches or
    ''' an error is caught, such as a DBNull name failing CStr.
    ''' </summary>
    Function gautiPavadinimaPagalKoda(ByVal imonesKodas As String) As String
        gautiPavadinimaPagalKoda = String.Empty
        Using cnn As New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Dim cmdText As String = "SELECT pavadinimas FROM " & EinamaImone.gavejuLentele & " WHERE kodas=@kodas"
                Using cmd As New SQLite.SQLiteCommand(cmdText, cnn)
                    cmd.Parameters.AddWithValue("@kodas", imonesKodas)
                    Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader()
                    dr.Read()
                    If dr.HasRows Then
                        gautiPavadinimaPagalKoda = CStr(dr.GetValue(0))
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
            End Try
        End Using
        Return gautiPavadinimaPagalKoda
    End Function

    ''' <summary>
    ''' Only an exception gives False; deleting an ID that does not exist returns True. The
    ''' recipient's bank rows go first, as their foreign key has no ON DELETE action.
    ''' </summary>
    Function trintiPagalID(pasirinktoGavejoID As String) As Boolean
        trintiPagalID = True
        Using cnn As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Using cmd As New SQLite.SQLiteCommand("DELETE FROM " & EinamaImone.GavejuBankuLentele & " WHERE gavejoid = @ID", cnn)
                    cmd.Parameters.AddWithValue("@ID", pasirinktoGavejoID)
                    cmd.ExecuteNonQuery()
                End Using
                ' The two deletes run without a transaction, so if this one fails, the bank rows
                ' are already gone and the method returns False.
                Dim strSql As String = "DELETE FROM " & EinamaImone.gavejuLentele & " WHERE ID = @ID"
                Using cmd As New SQLite.SQLiteCommand(strSql, cnn)
                    cmd.Parameters.AddWithValue("@ID", pasirinktoGavejoID)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                trintiPagalID = False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Shared, so no object is needed. Returns the id of the first recipient whose name contains
    ''' the text, or 0 when none does or an error is caught. Any % or _ in the text acts as a LIKE
    ''' wildcard, and an empty text matches every name.
    ''' </summary>
    Public Shared Function RastiPanasuPavadinima(paieskosTekstas As String) As Integer
        RastiPanasuPavadinima = 0
        Using cnn As SQLite.SQLiteConnection = New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                cnn.Open()
                Dim strSql As String = "SELECT id FROM " & EinamaImone.gavejuLentele & " WHERE pavadinimas LIKE @pavadinimas"
                Using cmd As New SQLite.SQLiteCommand(strSql, cnn)
                    cmd.Parameters.AddWithValue("@pavadinimas", "%" & paieskosTekstas & "%")
                    Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader()
                    dr.Read()
                    If dr.HasRows Then
                        ' The id is turned to text and parsed back to Integer; a value that
                        ' Integer.Parse rejects throws, is caught, and leaves the result at 0.
                        RastiPanasuPavadinima = Integer.Parse(CStr(dr.GetValue(0)))
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
            End Try
        End Using
    End Function

End Class
