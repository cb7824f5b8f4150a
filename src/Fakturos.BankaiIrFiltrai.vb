' Handlers of the invoice window for three jobs: choosing which of the company's bank accounts
' print on an invoice, filtering and searching the invoice list, and keeping the series, VAT and
' payment-date fields consistent. The bank page is inserted only on demand and filled from the
' company's bank table. The ids ticked there are kept in pasirinktiBankaiArrList once confirmed,
' and KuriuosBankusSpausdinti later turns the three bank checkboxes into a list of ids or Nothing.
' The list filters reload through uzkrautiFakturas, while the search box builds its own query from
' GautiWhereDali plus a parameterised name filter.
Imports System.Data.SQLite

Partial Public Class Fakturos
    Inherits System.Windows.Forms.Form

    Private Sub BtnPasirinktiGavejoBankus_Click(sender As Object, e As EventArgs) Handles BtnPasirinktiGavejoBankus.Click
        ' A fresh DataSet on each click means a repeated click rebinds the grid to new rows
        ' instead of appending to old ones.
        Dim dataSetas As New DataSet

        ' Index 2 makes the bank page the third tab; if it is already open it is only selected
        ' again.
        If Not tabcontrolFakturos.TabPages.Contains(TabBankai) Then
            tabcontrolFakturos.TabPages.Insert(2, TabBankai)
            tabcontrolFakturos.SelectTab(TabBankai)
        Else
            tabcontrolFakturos.SelectTab(TabBankai)
        End If

        ' Only the designer's columns are shown, each bound by name to a column of the query
        ' below, so renaming a column in the SQL needs the same change here.
        datagridBankuPasirinkimas.AutoGenerateColumns = False
        datagridBankuPasirinkimas.Columns("colId").DataPropertyName = "id"
        datagridBankuPasirinkimas.Columns("colSpausdinti").DataPropertyName = "spausdinti"
        datagridBankuPasirinkimas.Columns("colPagrindine").DataPropertyName = "pagrindinesaskaita"
        datagridBankuPasirinkimas.Columns("colBankoPavadinimas").DataPropertyName = "bankopavadinimas"
        datagridBankuPasirinkimas.Columns("colSaskaita").DataPropertyName = "bankosaskaita"
        datagridBankuPasirinkimas.Columns("colKodas").DataPropertyName = "bankokodas"
        datagridBankuPasirinkimas.Columns("colSwift").DataPropertyName = "swiftkodas"
        datagridBankuPasirinkimas.Columns("colLei").DataPropertyName = "leikodas"
        datagridBankuPasirinkimas.Columns("colAdresas").DataPropertyName = "bankoadresas"


        ' On any error while opening or reading, only a message is shown and the grid keeps its
        ' previous DataSource.
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            Try
                conn.Open()
                Dim sql As String = "SELECT id, spausdinti, pagrindinesaskaita, bankopavadinimas, bankosaskaita, bankokodas, swiftkodas, leikodas, bankoadresas FROM " & EinamaImone.bankuLentele
                Using da As New SQLiteDataAdapter(sql, conn)
                    da.Fill(dataSetas)
                    datagridBankuPasirinkimas.DataSource = dataSetas.Tables(0).DefaultView
                End Using
            Catch ex As Exception
                MessageBox.Show("Klaida skaitant iš bankų lentelės!")
            End Try
        End Using

        ' Restores the last confirmed choice: a row is ticked only if its id is in the list,
        ' overriding the stored spausdinti value. Contains compares boxed values by Equals, so the
        ' ids match only while they keep the type they had when BtnPasirinktiBankus_Click stored
        ' them.
        If Not IsNothing(pasirinktiBankaiArrList) Then
            For Each row As DataGridViewRow In datagridBankuPasirinkimas.Rows
                If pasirinktiBankaiArrList.Contains(row.Cells("colId").Value) Then
                    row.Cells("colSpausdinti").Value = 1
                Else
                    row.Cells("colSpausdinti").Value = 0
                End If
            Next
            ' Makes a cell that is being edited show the value just written.
            datagridBankuPasirinkimas.RefreshEdit()
        End If


    End Sub

    Private Sub cmbFakturosSerija_Click(sender As Object, e As EventArgs) Handles cmbFakturosSerija.Click
        ' The list is reloaded on every click, so series created elsewhere appear.
        uzkrautiSerijuSarasa()

        If cmbFakturosSerija.Items.Count = 0 Then
            ' With no series at all the user may open the series dialog, after which the list is
            ' loaded again.
            Dim atsakymas As DialogResult = MessageBox.Show("Nėra sukurtos nei vienos serijos. Bus atidarytas langas serijoms sukurti.", "Patvirtinkite", MessageBoxButtons.YesNo)
            If atsakymas = DialogResult.Yes Then
                Serijos.ShowDialog()
                uzkrautiSerijuSarasa()
            End If

        End If
    End Sub

    Private Sub cmbFakturosSerija_Enter(sender As Object, e As EventArgs) Handles cmbFakturosSerija.Enter
        ' Remembers the series on entry so that Leave can put it back.
        senaSerija = cmbFakturosSerija.Text
    End Sub

    Private Sub cmbFakturosSerija_Leave(sender As Object, e As EventArgs) Handles cmbFakturosSerija.Leave
        ' A series emptied by the user is restored on leaving; a box that was already empty on
        ' entry stays empty.
        If cmbFakturosSerija.Text = "" Then
            cmbFakturosSerija.Text = senaSerija
        End If
    End Sub

    Private Sub checkNepausdintiApmTermino_CheckedChanged(sender As Object, e As EventArgs) Handles checkNepausdintiApmTermino.CheckedChanged

        ' When the payment term is not printed, the payment date is set to the invoice date and
        ' locked. Unticking sets it to the invoice date plus 30 days and overwrites any date
        ' chosen earlier.
        If checkNepausdintiApmTermino.Checked = True Then
            dateApmokejimo.Value = dateFakturos.Value
            dateApmokejimo.Enabled = False
        Else
            dateApmokejimo.Enabled = True
            dateApmokejimo.Value = dateFakturos.Value.AddDays(30)
        End If

    End Sub


    ''' <summary>
    ''' tabNaujas is selected before the bank page is removed, so the Selected handler still sees
    ''' TabBankai and keeps the current invoice. The ticks are dropped and the stored selection is
    ''' left unchanged.
    ''' </summary>
    Private Sub BtnAtsauktiBankuPasirinkima_Click(sender As Object, e As EventArgs) Handles BtnAtsauktiBankuPasirinkima.Click
        tabcontrolFakturos.SelectTab(tabNaujas)
        tabcontrolFakturos.TabPages.Remove(TabBankai)


    End Sub

    ''' <summary>
    ''' Ticking any of the three bank checkboxes clears the other two, but unticking changes
    ''' nothing, so all three can be clear; KuriuosBankusSpausdinti then returns Nothing.
    ''' </summary>
    Private Sub CheckSpausdintiTikPagrindine_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSpausdintiTikPagrindine.CheckedChanged
        If CheckSpausdintiTikPagrindine.Checked = True Then
            CheckSpausdGlobal.Checked = False
            CheckPasirinktiBankai.Checked = False

        End If

    End Sub

    Private Sub CheckSpausdGlobal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSpausdGlobal.CheckedChanged
        If CheckSpausdGlobal.Checked = True Then
            CheckSpausdintiTikPagrindine.Checked = False
            CheckPasirinktiBankai.Checked = False
        End If
    End Sub

    Private Sub BtnPasirinktiBankus_Click(sender As Object, e As EventArgs) Handles BtnPasirinktiBankus.Click
        ' Each confirmation replaces the earlier selection. With no rows or no ticks the list
        ' stays empty rather than Nothing.
        pasirinktiBankaiArrList = New ArrayList

        If datagridBankuPasirinkimas.Rows.Count > 0 Then
            For Each row As DataGridViewRow In datagridBankuPasirinkimas.Rows
                Dim spausdinti As Boolean = Convert.ToBoolean(row.Cells("colSpausdinti").Value)
                If spausdinti = True Then
                    pasirinktiBankaiArrList.Add(row.Cells("colId").Value)
                End If
            Next
        End If

        ' The same order as in the cancel handler, so that returning to the invoice does not start
        ' a new one.
        tabcontrolFakturos.SelectTab(tabNaujas)
        tabcontrolFakturos.TabPages.Remove(TabBankai)

        ' Ticking this fires CheckPasirinktiBankai_CheckedChanged, which clears the other two
        ' options.
        CheckPasirinktiBankai.Checked = True
    End Sub

    ''' <summary>
    ''' The company's bank accounts to print, as ticked: the selection, only the main account, or
    ''' Nothing by global settings (the rows marked spausdinti).
    ''' </summary>
    Private Function KuriuosBankusSpausdinti() As ArrayList
        ' The explicit selection wins and is returned exactly as stored.
        If CheckPasirinktiBankai.Checked Then Return pasirinktiBankaiArrList
        ' Nothing stands for printing by the global settings.
        If Not CheckSpausdintiTikPagrindine.Checked Then Return Nothing
        Dim pagrindiniai As New ArrayList
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            conn.Open()
            ' Every account flagged as main is returned, or an empty list if none is flagged.
            ' Unlike the other readers here there is no Try, so a database error reaches the
            ' caller.
            Using cmd As New SQLiteCommand("SELECT id FROM " & EinamaImone.bankuLentele & " WHERE pagrindinesaskaita=1", conn)
                Using dr = cmd.ExecuteReader()
                    While dr.Read()
                        pagrindiniai.Add(dr(0))
                    End While
                End Using
            End Using
        End Using
        Return pagrindiniai
    End Function

    Private Sub CheckPasirinktiBankai_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPasirinktiBankai.CheckedChanged
        If CheckPasirinktiBankai.Checked = True Then
            CheckSpausdGlobal.Checked = False
            CheckSpausdintiTikPagrindine.Checked = False
        End If
    End Sub

    Private Sub CmbPvmPasirinkimas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPvmPasirinkimas.SelectedIndexChanged
        ' CmbPvmIds holds the ids in the same order as the visible names, so the same index picks
        ' the matching id; both lists must be filled in the same order.
        CmbPvmIds.SelectedIndex = CmbPvmPasirinkimas.SelectedIndex

        ' A rate for which ArAtvirkstinis returns 1 ticks the reverse-charge box; any other value
        ' clears it. The sums are then recalculated.
        If Pvm.ArAtvirkstinis(CmbPvmIds.SelectedItem.ToString()) = 1 Then
            checkAtvirkstinisPVM.Checked = True
        Else
            checkAtvirkstinisPVM.Checked = False
        End If

        uzkrautiSumas()
    End Sub

    Private Sub ArchyvuotiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArchyvuotiToolStripMenuItem.Click
        Dim zinute As DialogResult = MessageBox.Show("Ar tikrai norite archyvuoti pasirinktą sąskaitą? Po archyvavimo sąskaita bus padėta į archyvą ir ją bus draudžiama redaguoti.", "Patvirtinkite", MessageBoxButtons.YesNo)
        If zinute = DialogResult.Yes Then
            Dim archyvas As New Faktura

            ' Archives the invoice in the selected row, and the list is reloaded only if the
            ' result converts to True.
            If CBool(archyvas.archyvuoti(GautiPasirinktosEilutesFakturosID)) = False Then
                MessageBox.Show("Nenumatyta klaida archyvuojant faktūrą!")
            Else
                MessageBox.Show("Archyvuota sėkmingai!")
                uzkrautiFakturas()
            End If
        End If
    End Sub

    Private Sub CheckRodytiArchyvuotas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckRodytiArchyvuotas.CheckedChanged
        ' "Only archived" requires "archived": clearing the wider box clears the narrower one, and
        ' ticking the narrower one ticks the wider one. A change made from another handler fires
        ' that handler too, so the list can be loaded twice, e.g. ticking "only" while "archived"
        ' is off reloads once for each box.
        If CheckRodytiArchyvuotas.Checked = False Then
            CheckRodytiTikArchyvuotas.Checked = False
        End If
        uzkrautiFakturas()
    End Sub

    Private Sub checkRodytiIsankstines_CheckedChanged(sender As Object, e As EventArgs) Handles checkRodytiIsankstines.CheckedChanged

        ' Same pairing as for archived invoices: "only advance" cannot stay ticked without
        ' "advance".
        If checkRodytiIsankstines.Checked = False Then
            CheckRodytiTikIsankstines.Checked = False
        End If
        uzkrautiFakturas()
    End Sub


    Private Sub CheckRodytiTikIsankstines_CheckedChanged(sender As Object, e As EventArgs) Handles CheckRodytiTikIsankstines.CheckedChanged
        If CheckRodytiTikIsankstines.Checked = True Then
            checkRodytiIsankstines.Checked = True
        End If
        uzkrautiFakturas()
    End Sub

    Private Sub CheckRodytiTikArchyvuotas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckRodytiTikArchyvuotas.CheckedChanged
        If CheckRodytiTikArchyvuotas.Checked = True Then
            CheckRodytiArchyvuotas.Checked = True
        End If
        uzkrautiFakturas()
    End Sub

    ''' <summary>
    ''' KeyUp fires after the pressed key has reached the box, so the search uses the text with this
    ''' keystroke.
    ''' </summary>
    Private Sub txtFakturosPaieska_KeyUp(sender As Object, e As KeyEventArgs) Handles txtFakturosPaieska.KeyUp
        ' Each key release opens a connection and runs the whole query again.
        Using conn As New SQLiteConnection(My.Settings.connectionString)
            Try
                conn.Open()
                Dim paieska As String = txtFakturosPaieska.Text
                Dim sql As String = ""
                Dim dataSet As DataSet

                ' klientasWhere begins with AND, so the text from GautiWhereDali must already hold
                ' a WHERE clause with at least one condition.
                Dim whereDali As String = GautiWhereDali()

                Dim klientasWhere As String = " AND " & EinamaImone.gavejuLentele & ".pavadinimas LIKE @klientas"

                ' VAT payers also get the VAT and total columns; others get only the sum without
                ' VAT.
                If EinamaImone.arPvmMoketojas Then
                    ' Amounts are stored as integers scaled by 10^tikslumas, and the division by
                    ' 1.0 forces real division: sumabepvm 12345 with tikslumas 2 shows as 123.45.
                    sql = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " &
                    EinamaImone.fakturuLentele & ".apmokejimodata, " &
                    EinamaImone.gavejuLentele & ".pavadinimas, " &
                    EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " &
                    EinamaImone.fakturuLentele & ".pvm/(POWER(10,tikslumas)/1.0) AS pvmsuma, " &
                    EinamaImone.fakturuLentele & ".sumasupvm/(POWER(10,tikslumas)/1.0) AS sumasupvm, " &
                    EinamaImone.fakturuLentele & ".id FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".id " & whereDali & klientasWhere & " ORDER BY " & EinamaImone.fakturuLentele & ".saskaitosdata DESC, serija, numeris DESC"
                Else
                    sql = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " &
                    EinamaImone.fakturuLentele & ".apmokejimodata, " &
                    EinamaImone.gavejuLentele & ".pavadinimas, " &
                    EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " &
                    EinamaImone.fakturuLentele & ".id FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".id " & whereDali & klientasWhere & " ORDER BY " & EinamaImone.fakturuLentele & ".saskaitosdata DESC, serija, numeris DESC"
                End If

                dataSet = New DataSet
                Using com As New SQLiteCommand(sql, conn)

                    ' The text is wrapped in % for a substring match and passed as a parameter; an
                    ' empty box matches every name.
                    com.Parameters.AddWithValue("@klientas", "%" & paieska & "%")

                    Using da As New SQLiteDataAdapter(com)

                        Dim tabl As New DataTable()

                        da.Fill(tabl)

                        ' The columns come from the result and are formatted as the list's.
                        DataGridView1.DataSource = tabl
                        formatuotiStulpelius()
                        lblVisoFakturu.Text = tabl.Rows.Count.ToString
                        ' The table is added to a DataSet because CalculateTotalSum takes one.
                        dataSet.Tables.Add(tabl)
                        lblVisoSumabePvm.Text = CalculateTotalSum(dataSet)
                    End Using

                End Using
            Catch ex As Exception
                ' On failure the grid and both labels keep their earlier values.
                MessageBox.Show("Klaida skaitant iš faktūrų lentelės!")
            End Try
        End Using
    End Sub

    Private Sub SiųstiElPaštuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SiųstiElPaštuToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Runs after Validating has passed, so the sums are recalculated only for a VAT choice that
    ''' validuojam accepted.
    ''' </summary>
    Private Sub CmbPvmPasirinkimas_Validated(sender As Object, e As EventArgs) Handles CmbPvmPasirinkimas.Validated
        uzkrautiSumas()
    End Sub

    Private Sub CmbPvmPasirinkimas_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CmbPvmPasirinkimas.Validating
        validuojam()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        GeneruotiPDF()
    End Sub


    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

    End Sub

    Private Sub CheckRodytiLaikotarpyje_CheckedChanged(sender As Object, e As EventArgs) Handles CheckRodytiLaikotarpyje.CheckedChanged
        uzkrautiFakturas()
    End Sub

    ''' <summary>
    ''' A new invoice starts when its page is selected or shown with the window, not each time the
    ''' focus comes back to it from another window; coming back from the bank selection keeps the
    ''' invoice too.
    ''' </summary>
    Private Sub tabcontrolFakturos_Selected(sender As Object, e As EventArgs) Handles tabcontrolFakturos.Selected, Me.Shown
        ' A new invoice starts only when tabNaujas is selected and the bank page is closed.
        ' Handling Shown as well starts one when the window first appears on that page.
        If tabcontrolFakturos.SelectedTab IsNot tabNaujas OrElse tabcontrolFakturos.TabPages.Contains(TabBankai) Then Exit Sub
        kurtiNaujaFaktura()
    End Sub

End Class
