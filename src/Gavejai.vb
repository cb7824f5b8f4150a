''' <summary>
''' A Windows form for listing, searching, adding, editing and deleting payees kept in an SQLite
''' table whose name comes from EinamaImone.gavejuLentele. uzkrauti fills DataGridView1 and then
''' sets the column headers and widths by position. The second tab holds the edit fields. Its
''' caption, "Naujas" or "Redaguoti", is the shared state that decides whether saving inserts or
''' updates through Gavejas. When a Fakturos form is open, picking a row copies that payee into it
''' and closes this form instead of opening the editor.
''' </summary>
Public Class Gavejai

    Public Shared kasIskviete As Integer = 0

    Private Sub Gavejai_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The grid is filled before focus goes to the search box, so the user can type a filter
        ' straight away.
        uzkrauti()
        Me.ActiveControl = TxtPaieska
    End Sub

    Private Sub uzkrauti()
        ' formatuotiStulpelius indexes columns 0 to 4, so it runs only after a successful fill; on
        ' failure only the message is shown.
        If uzkrautiGavejus() = False Then
            MessageBox.Show("Klaida skaitant iš gavėjų lentelės!")
        Else
            formatuotiStulpelius()
        End If
    End Sub

    Private Function uzkrautiGavejus() As Boolean
        ' Any exception from opening, querying or filling is caught and turned into False, while
        ' the Using still disposes the connection.
        Dim Rtrn As Boolean = True

        Using Conn As New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                Conn.Open()

                ' The column order of this SELECT fixes the indexes used everywhere else: 0 id, 1
                ' pavadinimas, 2 kodas, 3 adresas, 4 elpastas.
                Dim SQL = "SELECT id, pavadinimas, kodas, adresas, elpastas FROM " & EinamaImone.gavejuLentele & " ORDER BY pavadinimas"

                Dim ds As New DataSet
                Using da As New SQLite.SQLiteDataAdapter(SQL, Conn)
                    da.Fill(ds)
                    DataGridView1.DataSource = ds.Tables(0).DefaultView
                End Using
            Catch ex As Exception
                Rtrn = False
            End Try
        End Using

        Return Rtrn
    End Function

    Private Sub formatuotiStulpelius()
        ' id stays hidden, yet the edit, delete and fill handlers read it back as cell 0 of the
        ' selected row.
        DataGridView1.Columns(0).HeaderText = "ID"
        DataGridView1.Columns(0).Visible = False

        DataGridView1.Columns(1).HeaderText = "Pavadinimas"
        DataGridView1.Columns(1).Width = 170

        DataGridView1.Columns(2).HeaderText = "Kodas"
        DataGridView1.Columns(2).Width = 100

        DataGridView1.Columns(3).HeaderText = "Adresas"
        DataGridView1.Columns(3).Width = 350

        DataGridView1.Columns(4).HeaderText = "El. paštas"
        DataGridView1.Columns(4).Width = 160
    End Sub

    Private Sub btnNaujasGavejas_Click(sender As Object, e As EventArgs) Handles btnNaujasGavejas.Click
        ' Caption "Naujas" puts saving in insert mode; it is set before isvalytiLaukelius, which
        ' clears the code field only in that mode.
        TabControl1.SelectTab(1)
        tabNaujas.Text = "Naujas"
        isvalytiLaukelius()
    End Sub

    ''' <summary>
    ''' Every check runs even after one fails, so each field gets its own error marker; the result
    ''' is False if any check failed.
    ''' </summary>
    Private Function validuojam() As Boolean
        Dim Rtrn As Boolean = True

        If txtGPavadinimas.Text.Trim = "" Then
            ErrorProvider1.SetError(txtGPavadinimas, "Nurodykite įmonės pavadinimą!")
            Rtrn = False
        Else
            ErrorProvider1.SetError(txtGPavadinimas, "")
        End If

        ' The code is required only for companies: with checkArFizinis ticked, an empty code
        ' passes.
        If txtGKodas.Text.Trim = "" And checkArFizinis.Checked = False Then
            ErrorProvider1.SetError(txtGKodas, "Nurodykite įmonės kodą!")
            Rtrn = False
        Else
            ErrorProvider1.SetError(txtGKodas, "")
        End If

        If cmbKaipVadinti.Text.Trim = "" Then
            ' An empty form of address is replaced by the combo's first item as a side effect of
            ' validating, so it is never saved blank.
            cmbKaipVadinti.SelectedIndex = 0
        End If

        Return Rtrn
    End Function

    Private Sub btnIrasytiGaveja_Click(sender As Object, e As EventArgs) Handles btnIrasytiGaveja.Click
        If Not validuojam() Then
            MessageBox.Show("Užpildykite visus privalomus laukelius!")
            Exit Sub
        End If

        ' The values are trimmed, and the field order is the same one gautiGavejaPagalID returns
        ' after the ID.
        Dim gav As New Gavejas(txtGPavadinimas.Text.Trim, txtGKodas.Text.Trim, txtGPvm.Text.Trim, txtGAdresas.Text.Trim, txtGTelefonas.Text.Trim, txtGElpastas.Text.Trim, checkArFizinis.Checked, txtGGavo.Text.Trim, txtGPareigos.Text.Trim, cmbKaipVadinti.Text.Trim, datagridBankai.Rows, txtGID.Text.Trim)
        ' Any other caption saves nothing, but the list is still reloaded and shown.
        If tabNaujas.Text = "Naujas" Then
            If Not gav.iterptiIDB Then
                MessageBox.Show("Klaida įterpiant gavėją į duomenų bazę!")
                Exit Sub
            End If
        ElseIf tabNaujas.Text = "Redaguoti" Then
            If Not gav.atnaujinti() Then
                MessageBox.Show("Klaida atnaujinant gavėją duomenų bazėje!")
                Exit Sub
            End If
        End If

        ' Only a successful save reaches this point; on failure Exit Sub keeps the user on the
        ' edit tab with the entered data.
        uzkrauti()

        TabControl1.SelectTab(0)
    End Sub

    ''' <summary>
    ''' The Validating handlers only refresh the error markers and never set e.Cancel, so focus can
    ''' always leave the field.
    ''' </summary>
    Private Sub txtGPavadinimas_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtGPavadinimas.Validating
        validuojam()
    End Sub

    Private Sub txtGKodas_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtGKodas.Validating
        validuojam()
    End Sub

    Private Sub Redaguoti()
        Try
            ' SelectedRows(0) throws when no row is selected, and the empty Catch then ends the
            ' method without changing the form.
            Dim selRow = DataGridView1.SelectedRows(0).Index
            Dim gavID As String = DataGridView1(0, selRow).Value


            Dim gav As New Gavejas
            ' g holds, by position, the ID followed by the fields in constructor order; index 7 is
            ' the natural-person flag, compared with the text "1".
            Dim g = gav.gautiGavejaPagalID(gavID)

            txtGID.Text = g(0).ToString
            txtGPavadinimas.Text = g(1).ToString
            txtGKodas.Text = g(2).ToString
            txtGPvm.Text = g(3).ToString
            txtGAdresas.Text = g(4).ToString
            txtGTelefonas.Text = g(5).ToString
            txtGElpastas.Text = g(6).ToString
            If g(7) = "1" Then
                checkArFizinis.Checked = True
            Else
                checkArFizinis.Checked = False
            End If
            txtGGavo.Text = g(8).ToString
            txtGPareigos.Text = g(9).ToString
            cmbKaipVadinti.Text = g(10).ToString
            ' The buyer's stored bank accounts: name, account, code, SWIFT, LEI and address.
            datagridBankai.Rows.Clear()
            Dim bankai = New GavejoBankas().GautiBankuRekvizitus(EinamaImone.GavejuBankuLentele, True, Nothing, gavID)
            If bankai IsNot Nothing Then
                For Each b In bankai
                    ' Each row starts with False in the grid's first column, followed by fields 1
                    ' to 6 of the bank record; index 0 is skipped.
                    datagridBankai.Rows.Add(False, b(1), b(2), b(3), b(4), b(5), b(6))
                Next
            End If

            TabControl1.SelectTab(1)
            ' The caption is set last, so an exception while loading leaves the previous mode in
            ' place.
            tabNaujas.Text = "Redaguoti"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnRedaguoti_Click(sender As Object, e As EventArgs) Handles btnRedaguoti.Click
        Redaguoti()
    End Sub

    Private Sub btnIsvalyti_Click(sender As Object, e As EventArgs) Handles btnIsvalyti.Click
        isvalytiLaukelius()
    End Sub

    Private Sub isvalytiLaukelius()
        txtGPavadinimas.Text = ""
        ' In edit mode the code survives clearing, so the record being edited keeps its code.
        If tabNaujas.Text = "Naujas" Then txtGKodas.Text = ""

        txtGPvm.Text = ""
        txtGAdresas.Text = ""
        txtGBankas.Text = ""
        txtGBankokodas.Text = ""
        txtGBankosask.Text = ""
        datagridBankai.Rows.Clear()
        txtGTelefonas.Text = ""
        txtGElpastas.Text = ""
        checkArFizinis.Checked = False
        txtGGavo.Text = ""
        txtGPareigos.Text = ""

        ' Validating after clearing shows the required-field markers at once.
        validuojam()

    End Sub

    Private Sub btnUzpildytiPagalGaveja_Click(sender As Object, e As EventArgs) Handles btnUzpildytiPagalGaveja.Click
        ' The form closes even when no row was selected or no Fakturos form is open.
        UzpildytiPirkejoDuomenimis()
        Me.Close()
    End Sub

    Private Sub UzpildytiPirkejoDuomenimis()
        Dim selRow As Integer
        Try
            ' Only the exception from an empty SelectedRows is caught here; other errors propagate
            ' to the caller.
            selRow = DataGridView1.SelectedRows(0).Index

        Catch ex As ArgumentOutOfRangeException
            MessageBox.Show("Nepasirinkta nei viena eilutė!")
            Exit Sub
        End Try

        Dim gavID As String = DataGridView1.Item(0, selRow).Value
        Dim kita As New Gavejas
        Dim g = kita.gautiGavejaPagalID(gavID)
        ' Only the first open Fakturos form is filled; with none open the lookup still runs and
        ' nothing is copied.
        Dim naujas = Application.OpenForms.OfType(Of Fakturos)()
        If Not naujas.FirstOrDefault Is Nothing Then

            ' Fields 0 to 9 are copied; the form of address at index 10 is not.
            With naujas.FirstOrDefault
                .lblID.Text = g(0).ToString
                .txtGPavadinimas.Text = g(1).ToString
                .txtGKodas.Text = g(2).ToString
                .txtGPvm.Text = g(3).ToString
                .txtGAdresas.Text = g(4).ToString
                .txtGTelefonas.Text = g(5).ToString
                .txtGElpastas.Text = g(6).ToString
                If g(7) = "1" Then
                    .checkGavejasFizinis.Checked = True
                Else
                    .checkGavejasFizinis.Checked = False
                End If
                .txtGGavo.Text = g(8).ToString
                .txtGPareigos.Text = g(9).ToString
                ' A buyer from this list is stored already.
                .CheckIssaugotiPirkejaIDb.Checked = False


            End With
        End If

    End Sub

    Private Sub btnIstrinti_Click(sender As Object, e As EventArgs) Handles btnIstrinti.Click
        Try
            ' Any error, including having no selected row, ends the handler without a message.
            Dim selRow = DataGridView1.SelectedRows(0).Index
            Dim gavID As String = DataGridView1(0, selRow).Value

            Dim gav As New Gavejas
            If Not gav.trintiPagalID(gavID) Then
                MessageBox.Show("Klaida trinant gavėją!")
                Exit Sub
            End If

            ' The list is reloaded only after the delete reports success.
            uzkrauti()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The labels switch between company and person wording, and validation re-runs so the code
    ''' marker appears or clears with the checkbox.
    ''' </summary>
    Private Sub checkArFizinis_CheckedChanged(sender As Object, e As EventArgs) Handles checkArFizinis.CheckedChanged
        If checkArFizinis.Checked Then
            lblImonesKodas.Text = "Asmens kodas"
            lblPavadinimas.Text = "Vardas Pavardė"
        Else
            lblImonesKodas.Text = "Įmonės kodas"
            lblPavadinimas.Text = "Pavadinimas"
        End If
        validuojam()
    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        ' A double-click picks the row for an open Fakturos form; with no such form, it opens the
        ' editor instead.
        Dim kita = Application.OpenForms.OfType(Of Fakturos)()
        If kita.FirstOrDefault Is Nothing Then
            Redaguoti()
        Else
            UzpildytiPirkejoDuomenimis()
            Me.Close()
        End If

    End Sub

    Private Sub checkArFizinis_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles checkArFizinis.Validating
        validuojam()
    End Sub

    Private Sub TxtPaieska_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPaieska.KeyDown
        If e.KeyCode = Keys.Enter Then
            Using conn As New SQLite.SQLiteConnection(My.Settings.connectionString)
                Try
                    conn.Open()
                    Dim searchTerm As String = TxtPaieska.Text
                    ' The search result has only four columns, unlike the full load.
                    Dim sql As String = "SELECT id, pavadinimas, kodas, adresas FROM " & EinamaImone.gavejuLentele & " WHERE pavadinimas LIKE @paieska ORDER BY pavadinimas"

                    Using cmd As New SQLite.SQLiteCommand(sql, conn)
                        ' Wrapping the term in % matches it anywhere in the name, so an empty box
                        ' lists every row; SQLite's LIKE ignores case only for ASCII letters by
                        ' default.
                        cmd.Parameters.AddWithValue("@paieska", "%" & searchTerm & "%")

                        Using da As New SQLite.SQLiteDataAdapter(cmd)
                            Dim dt As New DataTable
                            da.Fill(dt)
                            ' The grid is bound to the DataTable itself here, while the full load
                            ' binds a DataView.
                            DataGridView1.DataSource = dt
                            ' The result has no e-mail column: the formatting stops there, in the last Catch.
                            formatuotiStulpelius()
                        End Using
                    End Using

                Catch ex As SQLite.SQLiteException
                    MessageBox.Show("Klaida skaitant iš gavėjų lentelės!")
                Catch ex As Exception

                End Try
            End Using

            ' Focus moves to the grid even when the search failed.
            Me.ActiveControl = DataGridView1
        End If
    End Sub

    Private Sub FokusuotiPaieska(ByRef e As KeyEventArgs)
        ' Comparison binds tighter than And, so this reads as Control held and the key being F.
        If e.Control And e.KeyCode = Keys.F Then
            TxtPaieska.Focus()
            TxtPaieska.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The form, the grid and the tabs each forward KeyDown here, so Ctrl+F reaches the search box
    ''' from any of them.
    ''' </summary>
    Private Sub Gavejai_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        FokusuotiPaieska(e)
    End Sub


    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        FokusuotiPaieska(e)
    End Sub

    Private Sub TabControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles TabControl1.KeyDown
        FokusuotiPaieska(e)
    End Sub


End Class
