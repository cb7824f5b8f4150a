' Shows the current company's invoices from an SQLite database in two grids: the 20 newest, and
' all unpaid ones ordered by due date. Each grid is filled by a joined query whose column set
' depends on the VAT flag in EinamaImone. A matching formatter then styles the columns by
' position, so the SELECT order and the column indexes must stay in step. Double-clicks, the
' shared context menu and the toolbar read the hidden id column of the selected row and open the
' Fakturos form to view, edit, generate or copy that invoice. Grids reload and lose their
' selection whenever this window is activated.
Imports System.Data.SQLite

Public Class Pagrindine
    ''' <summary>
    ''' Runs once when the main window opens, before the first Activated event.
    ''' </summary>
    Private Sub Pagrindine_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' An empty export path falls back to the user's Desktop and is saved right away, so later
        ' exports always have a folder to write to.
        If My.Settings.iSAFFailoKelias = "" Then
            My.Settings.iSAFFailoKelias = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            My.Settings.Save()
        End If
        ' Adds the current company's name to the window title, so the user can see which company's
        ' database is open.
        Text = Text & ". Dirbama su " & EinamaImone.pavadinimas
        ' Grids must be bound before their selection is cleared, because binding a DataGridView
        ' selects its first row.
        uzkrautiPagrindinesFormosFakturas()
        isvalytiDataGridPasirinkimus()
        ' For a company that does not pay VAT, the VAT settings menu item is hidden, since none of
        ' the VAT columns are loaded for it.
        If Not EinamaImone.arPvmMoketojas Then
            PVMNustatymaiToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaves neither grid with a selected row, so no invoice looks chosen until the user clicks
    ''' one. The toolbar and menu actions depend on which grid holds a selection.
    ''' </summary>
    Private Sub isvalytiDataGridPasirinkimus()
        naujausiosFakturosDataGrid.ClearSelection()
        neapmoketosFakturosDataGrid.ClearSelection()
    End Sub

    ''' <summary>
    ''' Each grid is loaded before it is formatted, because the formatters index columns that only
    ''' exist after DataSource is set.
    ''' </summary>
    Private Sub uzkrautiPagrindinesFormosFakturas()
        uzkrautiNaujausiasFakturas()
        formatuotiNaujausiuFakturuStulpelius()
        uzkrautiNeapmoketasFakturas()
        formatuotiNeapmoketuFakturuStulpelius()
    End Sub

    ''' <summary>
    ''' Column indexes follow the SELECT in uzkrautiNeapmoketasFakturas. With VAT there are nine
    ''' columns and the id sits at index 8. Without VAT there are seven columns and the id sits at
    ''' index 6. In both cases the id column is hidden.
    ''' </summary>
    Private Sub formatuotiNeapmoketuFakturuStulpelius()
        ' If loading failed, the grid has no columns, so Columns(0) throws. The Catch swallows
        ' this and leaves the grid unformatted instead of stopping the form.
        Try
            neapmoketosFakturosDataGrid.Columns(0).HeaderText = "Serija"
            neapmoketosFakturosDataGrid.Columns(0).Width = 70

            neapmoketosFakturosDataGrid.Columns(1).HeaderText = "Numeris"
            neapmoketosFakturosDataGrid.Columns(1).Width = 80

            neapmoketosFakturosDataGrid.Columns(2).HeaderText = "Data"
            neapmoketosFakturosDataGrid.Columns(2).Width = 80

            neapmoketosFakturosDataGrid.Columns(3).HeaderText = "Apmokėti iki"
            neapmoketosFakturosDataGrid.Columns(3).Width = 80
            neapmoketosFakturosDataGrid.Columns(3).MinimumWidth = 80

            neapmoketosFakturosDataGrid.Columns(4).HeaderText = "Pavadinimas"
            neapmoketosFakturosDataGrid.Columns(4).Width = 280

            If EinamaImone.arPvmMoketojas Then
                neapmoketosFakturosDataGrid.Columns(5).HeaderText = "Suma be PVM"
                neapmoketosFakturosDataGrid.Columns(6).HeaderText = "PVM"
                neapmoketosFakturosDataGrid.Columns(7).HeaderText = "Suma su PVM"

                ' N2 shows two decimals with group separators from the current culture, so a
                ' stored amount that divides to 1234.5 displays as 1,234.50.
                neapmoketosFakturosDataGrid.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                neapmoketosFakturosDataGrid.Columns(5).DefaultCellStyle.Format = "N2"
                neapmoketosFakturosDataGrid.Columns(5).Width = 120

                neapmoketosFakturosDataGrid.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                neapmoketosFakturosDataGrid.Columns(6).DefaultCellStyle.Format = "N2"
                neapmoketosFakturosDataGrid.Columns(6).Width = 100

                neapmoketosFakturosDataGrid.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                neapmoketosFakturosDataGrid.Columns(7).DefaultCellStyle.Format = "N2"
                neapmoketosFakturosDataGrid.Columns(7).Width = 125

                ' The id column is kept in the grid but hidden, because the double-click and menu
                ' handlers read it by index to know which invoice to open.
                neapmoketosFakturosDataGrid.Columns(8).Visible = False
            Else
                neapmoketosFakturosDataGrid.Columns(5).HeaderText = "Suma"
                neapmoketosFakturosDataGrid.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                neapmoketosFakturosDataGrid.Columns(5).DefaultCellStyle.Format = "N2"
                neapmoketosFakturosDataGrid.Columns(5).Width = 120

                ' Index 6 is the id column when there is no VAT, so hiding it keeps the same rule
                ' as index 8 in the VAT branch.
                neapmoketosFakturosDataGrid.Columns(6).Visible = False
            End If

        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the connection, the query or the binding fails. On failure the grid keeps
    ''' whatever DataSource it had before.
    ''' </summary>
    Private Function uzkrautiNeapmoketasFakturas() As Boolean
        Dim uzkrauta As Boolean = True
        ' The Using block closes the connection even when the Try block catches an exception.
        Using joinedConnection = New SQLiteConnection(My.Settings.connectionString)
            Try
                joinedConnection.Open()
                Dim SQLJoin As String = ""

                If EinamaImone.arPvmMoketojas Then
                    ' Amounts are divided by 10 to the power of the row's tikslumas, with /1.0
                    ' forcing real division. With tikslumas 2, a stored 12345 shows as 123.45.
                    ' Only rows with arapmoketa=0 are kept, and the earliest due date comes first.
                    ' Table names are taken from EinamaImone, so each company queries its own
                    ' tables.
                    SQLJoin = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " & EinamaImone.fakturuLentele & ".apmokejimodata, " & EinamaImone.gavejuLentele & ".pavadinimas, " & EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " & EinamaImone.fakturuLentele & ".pvm/(POWER(10,tikslumas)/1.0) AS pvmsuma, " & EinamaImone.fakturuLentele & ".sumasupvm/(POWER(10,tikslumas)/1.0) AS sumasupvm, " & EinamaImone.fakturuLentele & ".id FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".id WHERE arapmoketa=0 ORDER BY " & EinamaImone.fakturuLentele & ".apmokejimodata ASC, serija, numeris DESC"
                Else
                    ' Same query without the pvm and sumasupvm columns. This leaves seven columns,
                    ' so the id lands at index 6.
                    SQLJoin = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " & EinamaImone.fakturuLentele & ".apmokejimodata, " & EinamaImone.gavejuLentele & ".pavadinimas, " & EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " & EinamaImone.fakturuLentele & ".id FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".id WHERE arapmoketa=0 ORDER BY " & EinamaImone.fakturuLentele & ".apmokejimodata ASC, serija, numeris DESC"
                End If

                Dim ds As New DataSet
                Using adapter As New SQLiteDataAdapter(
                        SQLJoin, joinedConnection)
                    adapter.Fill(ds)
                    ' Binding to the table's DefaultView lets the grid sort the rows without
                    ' another query.
                    neapmoketosFakturosDataGrid.DataSource = ds.Tables(0).DefaultView
                End Using

            Catch ex As Exception
                uzkrauta = False
            End Try
        End Using
        Return uzkrauta
    End Function

    ''' <summary>
    ''' Fills the newest-invoices grid with one month's invoices instead of the latest 20. Its
    ''' SELECT has no id column, and it joins buyers on kodas rather than id.
    ''' </summary>
    Private Function uzkrautiSioMenesioFakturas(ByVal metai As String, ByVal menuo As String) As Boolean
        Dim uzkrauta As Boolean = True
        Using joinedConnection = New SQLiteConnection(My.Settings.connectionString)
            Try
                joinedConnection.Open()
                Dim SQLJoin As String = ""

                If EinamaImone.arPvmMoketojas Then
                    SQLJoin = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " & EinamaImone.fakturuLentele & ".apmokejimodata, " & EinamaImone.gavejuLentele & ".pavadinimas, " & EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " & EinamaImone.fakturuLentele & ".pvm/(POWER(10,tikslumas)/1.0) AS pvmsuma, " & EinamaImone.fakturuLentele & ".sumasupvm/(POWER(10,tikslumas)/1.0) AS sumasupvm" & " FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".kodas WHERE saskaitosdata LIKE @data ORDER BY " & EinamaImone.fakturuLentele & ".saskaitosdata DESC"
                Else
                    SQLJoin = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " & EinamaImone.fakturuLentele & ".apmokejimodata, " & EinamaImone.gavejuLentele & ".pavadinimas, " & EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm " & "FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".kodas WHERE saskaitosdata LIKE @data ORDER BY " & EinamaImone.fakturuLentele & ".saskaitosdata DESC"
                End If

                Dim ds As New DataSet
                Using adapter As New SQLiteDataAdapter(
                        SQLJoin, joinedConnection)
                    ' The pattern is year, dash, month, dash and two underscores. In LIKE each
                    ' underscore matches exactly one character, so only dates with a two-character
                    ' day after that year and month match. The month must be passed in the same
                    ' width as it is stored.
                    adapter.SelectCommand.Parameters.AddWithValue("@data", metai & "-" & menuo & "-__")
                    adapter.Fill(ds)
                    naujausiosFakturosDataGrid.DataSource = ds.Tables(0).DefaultView
                End Using

            Catch ex As Exception
                uzkrauta = False
            End Try
        End Using
        Return uzkrauta
    End Function

    ''' <summary>
    ''' Loads the 20 most recent invoices by saskaitosdata. Ties are broken by serija and then by
    ''' numeris descending. The column layout matches uzkrautiNeapmoketasFakturas, so the same id
    ''' indexes apply.
    ''' </summary>
    Private Function uzkrautiNaujausiasFakturas() As Boolean
        Dim uzkrauta As Boolean = True
        Using joinedConnection = New SQLiteConnection(My.Settings.connectionString)
            Try

                joinedConnection.Open()
                Dim SQLJoin As String = ""

                If EinamaImone.arPvmMoketojas Then
                    SQLJoin = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " & EinamaImone.fakturuLentele & ".apmokejimodata, " & EinamaImone.gavejuLentele & ".pavadinimas, " & EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " & EinamaImone.fakturuLentele & ".pvm/(POWER(10,tikslumas)/1.0) AS pvmsuma, " & EinamaImone.fakturuLentele & ".sumasupvm/(POWER(10,tikslumas)/1.0) AS sumasupvm, " & EinamaImone.fakturuLentele & ".id FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".id ORDER BY " & EinamaImone.fakturuLentele & ".saskaitosdata DESC, serija, numeris DESC LIMIT 20"
                Else
                    SQLJoin = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " & EinamaImone.fakturuLentele & ".apmokejimodata, " & EinamaImone.gavejuLentele & ".pavadinimas, " & EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " & EinamaImone.fakturuLentele & ".id FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".id ORDER BY " & EinamaImone.fakturuLentele & ".saskaitosdata DESC, serija, numeris DESC LIMIT 20"
                End If

                Dim ds As New DataSet
                Using adapter As New SQLiteDataAdapter(
                        SQLJoin, joinedConnection)
                    adapter.Fill(ds)
                    naujausiosFakturosDataGrid.DataSource = ds.Tables(0).DefaultView
                End Using

            Catch ex As Exception
                uzkrauta = False
            End Try
        End Using
        Return uzkrauta
    End Function

    ''' <summary>
    ''' Same layout rules as formatuotiNeapmoketuFakturuStulpelius, applied to the newest-invoices
    ''' grid. Like it, the method returns silently when the grid has no columns.
    ''' </summary>
    Private Sub formatuotiNaujausiuFakturuStulpelius()
        Try
            naujausiosFakturosDataGrid.Columns(0).HeaderText = "Serija"
            naujausiosFakturosDataGrid.Columns(0).Width = 70

            naujausiosFakturosDataGrid.Columns(1).HeaderText = "Numeris"
            naujausiosFakturosDataGrid.Columns(1).Width = 80

            naujausiosFakturosDataGrid.Columns(2).HeaderText = "Data"
            naujausiosFakturosDataGrid.Columns(2).Width = 80

            naujausiosFakturosDataGrid.Columns(3).HeaderText = "Apmokėti iki"
            naujausiosFakturosDataGrid.Columns(3).Width = 80
            naujausiosFakturosDataGrid.Columns(3).MinimumWidth = 80

            naujausiosFakturosDataGrid.Columns(4).HeaderText = "Pavadinimas"
            naujausiosFakturosDataGrid.Columns(4).Width = 280

            If EinamaImone.arPvmMoketojas Then
                naujausiosFakturosDataGrid.Columns(5).HeaderText = "Suma be PVM"
                naujausiosFakturosDataGrid.Columns(6).HeaderText = "PVM"
                naujausiosFakturosDataGrid.Columns(7).HeaderText = "Suma su PVM"

                naujausiosFakturosDataGrid.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                naujausiosFakturosDataGrid.Columns(5).DefaultCellStyle.Format = "N2"
                naujausiosFakturosDataGrid.Columns(5).Width = 120

                naujausiosFakturosDataGrid.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                naujausiosFakturosDataGrid.Columns(6).DefaultCellStyle.Format = "N2"
                naujausiosFakturosDataGrid.Columns(6).Width = 100

                naujausiosFakturosDataGrid.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                naujausiosFakturosDataGrid.Columns(7).DefaultCellStyle.Format = "N2"
                naujausiosFakturosDataGrid.Columns(7).Width = 125

                naujausiosFakturosDataGrid.Columns(8).Visible = False
            Else
                naujausiosFakturosDataGrid.Columns(5).HeaderText = "Suma"
                naujausiosFakturosDataGrid.Columns(5).Width = 120
                naujausiosFakturosDataGrid.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                naujausiosFakturosDataGrid.Columns(5).DefaultCellStyle.Format = "N2"
                naujausiosFakturosDataGrid.Columns(6).Visible = False
            End If

        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Show is modeless, so the main window stays usable while this form is open.
    ''' </summary>
    Private Sub ApieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApieToolStripMenuItem.Click
        Apie.Show()
    End Sub

    Private Sub NustatymaiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NustatymaiToolStripMenuItem.Click
        ' ShowDialog blocks the main window until settings are closed. Closing the dialog
        ' reactivates this form, which reloads both grids.
        Nustatymai.ShowDialog()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so nothing in this file attaches it to an event.
    ''' </summary>
    Private Sub GeneruotiFaktūrąToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SąrašasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SąrašasToolStripMenuItem.Click
        Gavejai.Show()
    End Sub

    Private Sub SąrašasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SąrašasToolStripMenuItem1.Click
        ' Looks through the open forms for a Fakturos instance, so a second invoice list is never
        ' opened. An existing one is brought to the front instead.
        Dim fakturuForma = Application.OpenForms.OfType(Of Fakturos)
        If fakturuForma.Count = 0 Then
            Fakturos.Show()
        Else
            Dim f = fakturuForma.FirstOrDefault()
            f.Activate()

        End If
    End Sub

    ''' <summary>
    ''' Manual refresh: does the same reload and selection clearing as activating the window.
    ''' </summary>
    Private Sub AtnaujintiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtnaujintiToolStripMenuItem.Click
        uzkrautiPagrindinesFormosFakturas()
        isvalytiDataGridPasirinkimus()
    End Sub

    ''' <summary>
    ''' RowIndex is -1 for a header click, which opens nothing. The id is read from the first
    ''' selected row rather than from e.RowIndex. Unlike the unpaid grid, any mouse button triggers
    ''' this.
    ''' </summary>
    Private Sub naujausiosFakturosDataGrid_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles naujausiosFakturosDataGrid.CellMouseDoubleClick
        If Not e.RowIndex = -1 Then
            Dim selectedRow As Integer = naujausiosFakturosDataGrid.SelectedRows(0).Index
            Dim selectedRowID As String
            If EinamaImone.arPvmMoketojas Then
                selectedRowID = naujausiosFakturosDataGrid.Item(8, selectedRow).Value
            Else
                selectedRowID = naujausiosFakturosDataGrid.Item(6, selectedRow).Value
            End If

            atidarytiFakturosLangaPerziurai(selectedRowID)
        End If
    End Sub

    ''' <summary>
    ''' Only a left double-click on a data row opens the invoice. A right click is left to the
    ''' context menu handlers.
    ''' </summary>
    Private Sub neapmoketosFakturosDataGrid_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles neapmoketosFakturosDataGrid.CellMouseDoubleClick
        If Not e.RowIndex = -1 AndAlso e.Button = Windows.Forms.MouseButtons.Left Then
            atidarytiPasirinktaFakt(neapmoketosFakturosDataGrid)
        End If
    End Sub

    ''' <summary>False after a message, when no row was chosen.</summary>
    Private Function atidarytiPasirinktaFakt(ByRef datagrid As DataGridView, Optional redagavimui As Boolean = False) As Boolean
        ' SelectedRows(0) throws ArgumentOutOfRangeException when the grid has no selected row,
        ' which is what sends control to the message below.
        Try
            Dim selectedRow As Integer = datagrid.SelectedRows(0).Index
            Dim selectedRowID As String

            If EinamaImone.arPvmMoketojas Then
                ' The id column is the last one: index 8 when VAT columns are present, index 6
                ' when they are not.
                selectedRowID = datagrid.Item(8, selectedRow).Value
            Else
                selectedRowID = datagrid.Item(6, selectedRow).Value
            End If

            ' The same row lookup serves both modes. Only the Fakturos tab that receives the id
            ' differs.
            If Not redagavimui Then
                atidarytiFakturosLangaPerziurai(selectedRowID)
            Else
                atidarytiFakturosLangaRedagavimui(selectedRowID)
            End If
            Return True
        Catch ex As ArgumentOutOfRangeException
            MessageBox.Show("Nepasirinkta nei viena eilutė!")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Prepares and shows the invoice form, then loads the given invoice into its editing tab.
    ''' </summary>
    Private Sub atidarytiFakturosLangaRedagavimui(pasirinktosEilutesID As String)
        paruostiFakturosLanga()
        Fakturos.uzkrautiTabRedagavimui(pasirinktosEilutesID)
        Fakturos.Focus()
    End Sub

    ''' <summary>
    ''' Friend, so other forms in the project can also start a new invoice through this window.
    ''' </summary>
    Friend Sub Atidaryti_N_Fakturos_Langa()
        paruostiFakturosLanga()
        Fakturos.kurtiNaujaFaktura()
        Fakturos.Focus()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Atidaryti_N_Fakturos_Langa()
    End Sub

    ''' <summary>
    ''' Clicking one grid clears the other, so at most one grid holds a selection at a time.
    ''' ToolStripButton2 relies on this.
    ''' </summary>
    Private Sub naujausiosFakturosDataGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles naujausiosFakturosDataGrid.CellMouseClick
        'Clearing the non-active datagrid selection
        neapmoketosFakturosDataGrid.ClearSelection()
    End Sub

    Private Sub neapmoketosFakturosDataGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles neapmoketosFakturosDataGrid.CellMouseClick
        'Clearing the non-active datagrid selection
        naujausiosFakturosDataGrid.ClearSelection()
    End Sub

    Private Sub atidarytiFakturosLangaPerziurai(pasirinktosEilutesID As String)
        paruostiFakturosLanga()
        Fakturos.uzkrautiTabPerziurai(pasirinktosEilutesID)
        Fakturos.Focus()
    End Sub

    ''' <summary>
    ''' Readies the shared Fakturos form, switches it to its second tab and shows it. Every open
    ''' path goes through here before loading data into that form.
    ''' </summary>
    Private Sub paruostiFakturosLanga()
        gautiFakturosForma(Fakturos)
        Fakturos.tabcontrolFakturos.SelectTab(1)
        Fakturos.Show()
    End Sub

    ''' <summary>
    ''' Process.Start hands the path to the shell, which opens it with its associated program. Any
    ''' failure, such as a missing file, only shows a message.
    ''' </summary>
    Private Sub VartotojoVadovasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VartotojoVadovasToolStripMenuItem.Click
        Dim vartotojoVadovoKelias As String = My.Settings.vartotojoVadovoKelias
        Try
            Process.Start(vartotojoVadovoKelias)
        Catch ex As Exception
            MessageBox.Show("Klaida atidarant vartotojo vadovą!")
        End Try
    End Sub

    ''' <summary>
    ''' Generates from whichever grid has a selection, trying the unpaid grid first. The selectedRow
    ''' lookup exists only to throw when that grid has nothing selected, which moves on to the
    ''' newest grid. If neither grid has a selection, a message is shown.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Dim selectedRow As Integer = neapmoketosFakturosDataGrid.SelectedRows(0).Index
            atidarytiPasirinktaFakt(neapmoketosFakturosDataGrid)
            Fakturos.gautiFakturosDuomenisIsFormos()
        Catch ex As ArgumentOutOfRangeException
            Try
                Dim selectedRow As Integer = naujausiosFakturosDataGrid.SelectedRows(0).Index
                atidarytiPasirinktaFakt(naujausiosFakturosDataGrid)
                Fakturos.gautiFakturosDuomenisIsFormos()
            Catch exc2 As ArgumentOutOfRangeException
                MessageBox.Show("Nepasirinkta nei viena eilutė!")
                Exit Sub
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Shows the shared context menu at the cursor on right-button release. Passing the grid as the
    ''' owner makes it the menu's SourceControl, which the menu handlers read.
    ''' </summary>
    Private Sub neapmoketosFakturosDataGrid_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles neapmoketosFakturosDataGrid.CellMouseUp
        'Clearing the non-active datagrid selection
        naujausiosFakturosDataGrid.ClearSelection()

        If e.Button = MouseButtons.Right Then
            fakturosKontekstinisMeniu.Show(neapmoketosFakturosDataGrid, neapmoketosFakturosDataGrid.PointToClient(MousePosition))
        End If
    End Sub

    ''' <summary>
    ''' A right button press selects the row under the cursor before CellMouseUp opens the menu, so
    ''' menu actions apply to the row that was clicked. Presses outside any row keep the current
    ''' selection.
    ''' </summary>
    Private Sub neapmoketosFakturosDataGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles neapmoketosFakturosDataGrid.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim hitTestInfo As DataGridView.HitTestInfo =
                neapmoketosFakturosDataGrid.HitTest(e.X, e.Y)
            If hitTestInfo.RowIndex <> -1 Then
                neapmoketosFakturosDataGrid.ClearSelection()
                neapmoketosFakturosDataGrid.Rows(hitTestInfo.RowIndex).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the right-clicked invoice for viewing in the grid that opened the menu.
    ''' </summary>
    Private Sub menuPerziureti_Click(sender As Object, e As EventArgs) Handles menuPerziureti.Click
        Dim datagrid = gautiMeniuIskvietusiDatagrid(sender)
        atidarytiPasirinktaFakt(datagrid)
    End Sub

    ''' <summary>
    ''' Same as the unpaid grid's handler, but for the newest grid: it clears the other grid's
    ''' selection and shows the menu on right-button release.
    ''' </summary>
    Private Sub naujausiosFakturosDataGrid_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles naujausiosFakturosDataGrid.CellMouseUp
        neapmoketosFakturosDataGrid.ClearSelection()
        If e.Button = MouseButtons.Right Then
            fakturosKontekstinisMeniu.Show(naujausiosFakturosDataGrid, naujausiosFakturosDataGrid.PointToClient(MousePosition))
        End If
    End Sub

    ''' <summary>
    ''' Right-click row selection for the newest grid, matching
    ''' neapmoketosFakturosDataGrid_MouseDown.
    ''' </summary>
    Private Sub naujausiosFakturosDataGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles naujausiosFakturosDataGrid.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim hitTestInfo As DataGridView.HitTestInfo =
                naujausiosFakturosDataGrid.HitTest(e.X, e.Y)
            If hitTestInfo.RowIndex <> -1 Then
                naujausiosFakturosDataGrid.ClearSelection()
                naujausiosFakturosDataGrid.Rows(hitTestInfo.RowIndex).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected invoice in edit mode instead of view mode.
    ''' </summary>
    Private Sub menuRedaguoti_Click(sender As Object, e As EventArgs) Handles menuRedaguoti.Click
        Dim datagrid = gautiMeniuIskvietusiDatagrid(sender)
        atidarytiPasirinktaFakt(datagrid, True)
    End Sub

    ''' <summary>
    ''' Both grids use fakturosKontekstinisMeniu, so SourceControl tells which grid opened it.
    ''' Returns Nothing when the item has no ContextMenuStrip owner.
    ''' </summary>
    Private Function gautiMeniuIskvietusiDatagrid(ByRef sender As ToolStripItem) As DataGridView
        Dim menuItem As ToolStripItem = sender
        If menuItem IsNot Nothing Then
            ' A menu item's Owner is the strip that holds it. For items of the shared context
            ' menu, that is the ContextMenuStrip shown by the grids.
            Dim menu As ContextMenuStrip = menuItem.Owner
            If menu IsNot Nothing Then
                ' SourceControl is the grid passed to Show in the CellMouseUp handlers, so this
                ' returns whichever grid was right-clicked.
                Return menu.SourceControl
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Generation runs only when a row was found and opened. atidarytiPasirinktaFakt returns False
    ''' after it has already shown a message.
    ''' </summary>
    Private Sub menuGeneruoti_Click(sender As Object, e As EventArgs) Handles menuGeneruoti.Click
        Dim datagrid = gautiMeniuIskvietusiDatagrid(sender)
        If atidarytiPasirinktaFakt(datagrid) Then Fakturos.gautiFakturosDuomenisIsFormos()
    End Sub

    ''' <summary>
    ''' Marks the selected invoice as paid, identified by series and number from columns 0 and 1
    ''' rather than by the hidden id.
    ''' </summary>
    Private Sub ApmokėtaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApmokėtaToolStripMenuItem.Click
        Try
            Dim menuItem As ToolStripItem = sender
            Dim datagrid As DataGridView = gautiMeniuIskvietusiDatagrid(menuItem)
            ' Any exception in this block, not only an empty selection, ends in the "no row
            ' marked" message below.
            Dim selectedRow As Integer = datagrid.SelectedRows(0).Index
            Dim pasirinktaFakturosSerija As String = datagrid.Item(0, selectedRow).Value
            Dim pasirinktaFakturosNumeris As String = datagrid.Item(1, selectedRow).Value

            Dim faktura As New Faktura
            If faktura.pazymetiKaipApmoketaPagalSerijaIrNumeri(pasirinktaFakturosSerija, pasirinktaFakturosNumeris, True) Then
                MessageBox.Show("Faktūra " & pasirinktaFakturosSerija & " " & pasirinktaFakturosNumeris & " pažymėta kaip apmokėta.")
            Else
                MessageBox.Show("Klaida pažymint faktūrą kaip apmokėtą!")
            End If

            ' Reloading after the update moves the invoice out of the unpaid grid, because that
            ' query keeps only arapmoketa=0.
            uzkrautiPagrindinesFormosFakturas()
            isvalytiDataGridPasirinkimus()
        Catch ex As Exception
            MessageBox.Show("Nepažymėta nei viena eilutė!")
        End Try


    End Sub

    ''' <summary>
    ''' Opens the selected invoice in edit mode first, then calls uzkrautiTabPagalEsama to start a
    ''' new invoice based on it.
    ''' </summary>
    Private Sub NaujaPagalPažymėtąToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NaujaPagalPažymėtąToolStripMenuItem.Click
        Dim datagrid = gautiMeniuIskvietusiDatagrid(sender)
        If atidarytiPasirinktaFakt(datagrid, True) Then Fakturos.uzkrautiTabPagalEsama()
    End Sub

    ''' <summary>
    ''' Reloads both grids every time this window gains focus, so changes made in other forms appear
    ''' when the user comes back.
    ''' </summary>
    Private Sub Pagrindine_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        uzkrautiPagrindinesFormosFakturas()
        isvalytiDataGridPasirinkimus()
    End Sub

    ''' <summary>
    ''' Empty body: choosing this menu item does nothing.
    ''' </summary>
    Private Sub TikrintiArYraAtnaujinimųToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TikrintiArYraAtnaujinimųToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Closing the main window ends the whole application, including any other forms that are still
    ''' open.
    ''' </summary>
    Private Sub Pagrindine_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Application.Exit()
    End Sub

    ''' <summary>
    ''' Opens the invoice storage folder through the shell. There is no Try here, so a failure is
    ''' not caught in this method.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

        Process.Start(My.Settings.FakturuSaugojimoKelias)
    End Sub

    Private Sub SerijosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SerijosToolStripMenuItem.Click
        Serijos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps a single PvmNustatymai window, activating the open one instead of creating another.
    ''' </summary>
    Private Sub PVMNustatymaiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PVMNustatymaiToolStripMenuItem.Click
        Dim pvmForm = Application.OpenForms.OfType(Of PvmNustatymai)
        If pvmForm.Count = 0 Then
            PvmNustatymai.Show()
        Else
            Dim f = pvmForm.FirstOrDefault()
            f.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Restarting the application is how switching companies happens here: every form closes and
    ''' the startup code runs again.
    ''' </summary>
    Private Sub PrisijungtiPrieKitosĮmonėsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrisijungtiPrieKitosĮmonėsToolStripMenuItem.Click
        Application.Restart()
    End Sub

    Private Sub Pagrindine_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' In Visual Basic, = binds tighter than And, so this tests Ctrl being held and the N key.
        If e.Control And e.KeyCode = Keys.N Then
            Atidaryti_N_Fakturos_Langa()
        End If
    End Sub

    Private Sub SąrašasToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles SąrašasToolStripMenuItem2.Click
        ' Orders window opens only when the key, the secret and the REST API URL settings are all
        ' non-empty. Otherwise the user is told to fill them in on the settings form.
        If My.Settings.vartotojoRaktas.Length <> 0 And My.Settings.vartotojoSlapt.Length <> 0 And My.Settings.restAPIUrl.Length <> 0 Then
            Uzsakymai.Show()
        Else
            MessageBox.Show("Nurodykite Woocommerce integracijos nustatymus Nustatymų lange.")
        End If

    End Sub

    Private Sub RegistracijaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistracijaToolStripMenuItem.Click
        ' Modal, so the main window waits until registration is closed.
        Registracija.ShowDialog()
    End Sub
End Class
