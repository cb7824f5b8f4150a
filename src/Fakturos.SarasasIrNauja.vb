
' Lists saved invoices in DataGridView1 and fills the form used to write a new one, for the
' company held in EinamaImone. On load, uzkrautiFakturas builds its filter through GautiWhereDali,
' runs a joined query on the invoice and recipient tables, and binds the result.
' formatuotiStulpelius then styles columns by position, so it depends on the column order of that
' query. kurtiNaujaFaktura switches to the editor tab and resets it through IsvalytiLaukelius, and
' uzkrautiSumas recomputes net, VAT and gross from the rows of DataGridView2.
' EinamaImone.arPvmMoketojas decides both the query's columns and whether nePvmMoketojasNustatymai
' hides the VAT controls.
Partial Public Class Fakturos
    Inherits System.Windows.Forms.Form

    Private Sub Fakturos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The bank tab is taken out of the tab control before anything else, so it never shows in
        ' this form.
        tabcontrolFakturos.TabPages.Remove(TabBankai)
        ' On a failed load the column formatting, title suffix and default period below are all
        ' skipped.
        If uzkrautiFakturas() = False Then
            MessageBox.Show("Klaida skaitant iš faktūrų lentelės!")
            Exit Sub
        End If
        formatuotiStulpelius()
        Text = Text + ". Faktūra rašoma " + EinamaImone.pavadinimas + " vardu"
        ' The period pickers default to January 1 through December 31 of the previous calendar
        ' year. The invoices are loaded before this, so a period filter used at load reads the
        ' pickers' earlier values.
        DateFakturosNuo.Value = New Date(Date.Now.Year - 1, 1, 1)
        DateFakturosIki.Value = New Date(Date.Now.Year - 1, 12, 31)
    End Sub
    ''' <summary>
    ''' Hides every VAT-related control for a company that does not pay VAT and moves the lone total
    ''' under the lines grid.
    ''' </summary>
    Private Sub nePvmMoketojasNustatymai()
        lblPVM.Visible = False
        txtPVMSuma.Visible = False
        lblViso.Visible = False
        txtVisoSuma.Visible = False
        CmbPvmPasirinkimas.Enabled = False
        checkAtvirkstinisPVM.Visible = False
        CmbPvmPasirinkimas.Visible = False
        lblPVMProcentas.Visible = False
        checkPvmSaskaita.Visible = False

        ' Right-aligns txtSuma with the grid's right edge and places it 2 pixels below the grid.
        ' The label sits to its left and 2 pixels lower.
        txtSuma.Left = DataGridView2.Location.X + DataGridView2.Width - txtSuma.Width
        txtSuma.Top = DataGridView2.Location.Y + DataGridView2.Height + 2
        lblSuma.Left = txtSuma.Left - lblSuma.Width
        lblSuma.Top = txtSuma.Top + 2
    End Sub

    ''' <summary>
    ''' The indexes follow the SELECT order in uzkrautiFakturas: 0–4 are series, number, date, due
    ''' date and recipient name. VAT payers then get net, VAT and gross at 5–7 and the id at 8,
    ''' while others get one sum at 5 and the id at 6. The id column is hidden in both cases.
    ''' </summary>
    Private Sub formatuotiStulpelius()
        Try
            DataGridView1.Columns(0).HeaderText = "Serija"
            DataGridView1.Columns(1).HeaderText = "Numeris"
            DataGridView1.Columns(2).HeaderText = "Data"
            DataGridView1.Columns(3).HeaderText = "Apmokėti iki"
            DataGridView1.Columns(4).HeaderText = "Pavadinimas"
            ' Auto-sizing is turned off first so the fixed widths set below take effect.
            For i = 0 To 4
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Next

            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Width = 80
            DataGridView1.Columns(2).Width = 70
            DataGridView1.Columns(3).Width = 70
            DataGridView1.Columns(4).Width = 280
            If EinamaImone.arPvmMoketojas = True Then
                DataGridView1.Columns(5).HeaderText = "Suma be PVM"
                DataGridView1.Columns(6).HeaderText = "PVM"
                DataGridView1.Columns(7).HeaderText = "Suma su PVM"

                DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DataGridView1.Columns(5).DefaultCellStyle.Format = "N2"
                DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DataGridView1.Columns(6).DefaultCellStyle.Format = "N2"
                DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DataGridView1.Columns(7).DefaultCellStyle.Format = "N2"
                DataGridView1.Columns(8).Visible = False
            Else
                DataGridView1.Columns(5).HeaderText = "Suma"
                DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DataGridView1.Columns(5).DefaultCellStyle.Format = "N2"
                DataGridView1.Columns(6).Visible = False
            End If
        Catch ex As Exception
            ' Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns a WHERE clause for the invoice query. The first block always sets one, so each later
    ''' condition is joined with AND.
    ''' </summary>
    Private Function GautiWhereDali() As String
        Dim arWhere As String = ""
        ' "Only archived" takes precedence over "include archived". With neither checked, only
        ' unarchived invoices are listed.
        If CheckRodytiTikArchyvuotas.Checked = True Then
            arWhere = "WHERE archyvuota=1"
        ElseIf CheckRodytiArchyvuotas.Checked = True Then
            'rodyti visas, įskaitant ir archyvuotas
            arWhere = "WHERE (archyvuota=1 OR archyvuota=0)"
        Else
            arWhere = "WHERE archyvuota=0"
        End If

        ' Prepayment invoices are left out unless checkRodytiIsankstines is checked.
        If checkRodytiIsankstines.Checked = False Then
            If arWhere <> "" Then
                arWhere = arWhere & " AND arisankstine=0"
            Else
                arWhere = "WHERE arisankstine=0"
            End If
        End If

        If CheckRodytiTikIsankstines.Checked = True Then
            If arWhere = "" Then
                arWhere = "WHERE arisankstine=1"
            Else
                arWhere = arWhere & " AND arisankstine=1"
            End If
        End If

        ' "Only unpaid" wins over "only paid". With neither checked, the paid state is not
        ' filtered.
        If checkRodytiTikNeapmoketas.Checked = True Then
            arWhere = arWhere & " AND arapmoketa=0"
        ElseIf checkRodytiTikApmoketas.Checked = True Then
            arWhere = arWhere & " AND arapmoketa=1"
        End If

        ' The bounds are written as year-month-day text and compared as strings against
        ' saskaitosdata, with both ends inclusive. Month and day come from Helper.padWithZero.
        If CheckRodytiLaikotarpyje.Checked = True Then
            Dim d As String() = Helper.padWithZero(DateFakturosNuo.Value.Month, DateFakturosNuo.Value.Day)
            Dim metai1 As Integer = DateFakturosNuo.Value.Year
            Dim menuo1 As String = d(0)
            Dim diena1 As String = d(1)
            Dim uzklausosNuo As String = metai1.ToString + "-" + menuo1 + "-" + diena1

            d = Helper.padWithZero(DateFakturosIki.Value.Month, DateFakturosIki.Value.Day)
            Dim metai2 As Integer = DateFakturosIki.Value.Year
            Dim menuo2 As String = d(0)
            Dim diena2 As String = d(1)
            Dim uzklausosIki As String = metai2.ToString + "-" + menuo2 + "-" + diena2

            If arWhere <> "" Then
                arWhere = arWhere & " AND saskaitosdata>='" & uzklausosNuo & "' AND saskaitosdata<= '" & uzklausosIki & "'"
            Else
                arWhere = "WHERE saskaitosdata>='" & uzklausosNuo & "' AND saskaitosdata<='" & uzklausosIki & "'"
            End If

        End If
        Return arWhere
    End Function

    ''' <summary>
    ''' Returns False if opening the connection, running the query or totalling the rows throws. In
    ''' that case the grid and labels keep their earlier content.
    ''' </summary>
    Private Function uzkrautiFakturas() As Boolean
        Dim uzpildyta As Boolean = True

        Using myConnection = New SQLite.SQLiteConnection(My.Settings.connectionString)
            Try
                myConnection.Open()
                Dim strSQL As String = ""
                Dim arWhere As String = GautiWhereDali()

                If EinamaImone.arPvmMoketojas = True Then
                    ' Amounts are stored as scaled whole numbers and divided by 10 to the power of
                    ' the row's tikslumas. For example, a stored 12345 with tikslumas 2 gives
                    ' 123.45, and the /1.0 keeps the division from being integer division. Rows
                    ' sort by invoice date newest first, then series ascending, then number
                    ' descending.
                    strSQL = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " & EinamaImone.fakturuLentele & ".apmokejimodata, " & EinamaImone.gavejuLentele & ".pavadinimas, " & EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " & EinamaImone.fakturuLentele & ".pvm/(POWER(10,tikslumas)/1.0) AS pvmsuma, " & EinamaImone.fakturuLentele & ".sumasupvm/(POWER(10,tikslumas)/1.0) AS sumasupvm, " & _
                                            EinamaImone.fakturuLentele & ".id FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".id " & arWhere & " ORDER BY " & EinamaImone.fakturuLentele & ".saskaitosdata DESC, serija, numeris DESC"
                Else
                    ' Non-VAT companies get only the net amount, so the id ends up at column 6
                    ' instead of 8.
                    strSQL = "SELECT " & EinamaImone.fakturuLentele & ".serija, " & EinamaImone.fakturuLentele & ".numeris, " & EinamaImone.fakturuLentele & ".saskaitosdata, " & EinamaImone.fakturuLentele & ".apmokejimodata, " & EinamaImone.gavejuLentele & ".pavadinimas, " & EinamaImone.fakturuLentele & ".sumabepvm/(POWER(10,tikslumas)/1.0) AS sumabepvm, " & _
                                             EinamaImone.fakturuLentele & ".id FROM " & EinamaImone.fakturuLentele & " INNER JOIN " & EinamaImone.gavejuLentele & " ON " & EinamaImone.fakturuLentele & ".pirkejas=" & EinamaImone.gavejuLentele & ".id " & arWhere & " ORDER BY " & EinamaImone.fakturuLentele & ".saskaitosdata DESC, serija, numeris DESC"

                End If


                Dim sqlDataSet As New DataSet

                Using sqlDataAdapter As New SQLite.SQLiteDataAdapter(strSQL, myConnection)

                    sqlDataAdapter.Fill(sqlDataSet)
                    ' The grid binds to the table's default view, and the label shows its row
                    ' count.
                    DataGridView1.DataSource = sqlDataSet.Tables(0).DefaultView
                    lblVisoFakturu.Text = sqlDataSet.Tables(0).Rows.Count.ToString

                    ' Both query forms name the net column sumabepvm, so the total is the net sum
                    ' either way.
                    lblVisoSumabePvm.Text = CalculateTotalSum(sqlDataSet)
                End Using

            Catch ex As Exception
                uzpildyta = False

            End Try

        End Using
        Return uzpildyta
    End Function
    ''' <summary>
    ''' Sums the sumabepvm column of the first table. A NULL value makes Convert.ToDecimal throw,
    ''' which uzkrautiFakturas reports as a failed load.
    ''' </summary>
    Private Function CalculateTotalSum(ds As DataSet) As Decimal
        Dim sum As Decimal = 0D
        For Each dr As DataRow In ds.Tables(0).Rows
            sum += Convert.ToDecimal(dr("sumabepvm"))
        Next
        Return sum
    End Function

    ''' <summary>
    ''' Passing True makes the recipient fields read-only. It also turns off both Enabled and
    ''' AutoCheck on the natural-person box, so clicks cannot toggle it.
    ''' </summary>
    Private Sub disableEnableGavejoLaukeliai(ardisable As Boolean)
        txtGPavadinimas.ReadOnly = ardisable
        txtGKodas.ReadOnly = ardisable
        txtGPvm.ReadOnly = ardisable
        txtGAdresas.ReadOnly = ardisable
        txtGTelefonas.ReadOnly = ardisable
        txtGElpastas.ReadOnly = ardisable
        txtGGavo.ReadOnly = ardisable
        txtGPareigos.ReadOnly = ardisable
        checkGavejasFizinis.Enabled = Not ardisable
        checkGavejasFizinis.AutoCheck = Not ardisable
    End Sub
    Public Sub uzkrautiSumas()
        Dim arNuolaidausuma As Boolean = False
        ' When the lines grid has a per-line discount column, line totals are read from cell 6
        ' instead of cell 4, and the whole-invoice discount below is skipped.
        If DataGridView2.Columns.Contains("colNuolaida") Then
            arNuolaidausuma = True
        End If


        Dim suma As Decimal = 0.0
        Dim pvm As Decimal = 0.0
        Dim visoSuma As Decimal = 0.0
        Dim tarifas As Decimal = 0.0

        ' The rate comes from the selected id in CmbPvmIds. It is forced to 0 when the invoice is
        ' not marked as a VAT invoice, so pvm comes out 0.00.
        If CmbPvmIds.SelectedItem IsNot Nothing Then
            tarifas = Inviare.Pvm.GautiPasirinktaTarifa(Integer.Parse(CmbPvmIds.SelectedItem.ToString))
            If tarifas = 0.0 Or checkPvmSaskaita.Checked = False Then
                tarifas = 0
            End If
        End If

        For Each kint As DataGridViewRow In DataGridView2.Rows
            If arNuolaidausuma = False Then
                suma = kint.Cells(4).Value + suma
            Else
                suma = kint.Cells(6).Value + suma
            End If

        Next
        ' Index 2 of cmbNuolaida selects a discount on the whole invoice. It is either a
        ' percentage or a fixed amount, depending on checkProcentineNuolaida.
        If cmbNuolaida.SelectedIndex = 2 And arNuolaidausuma = False Then
            ' An empty txtNuolaidosDydis counts as no discount, as the save stores it.
            Dim nuolaidosDydis As Decimal = 0
            If txtNuolaidosDydis.Text.Trim <> "" Then nuolaidosDydis = Decimal.Parse(txtNuolaidosDydis.Text.Trim)
            'Procentine nuolaida visai, nes bendra suma nuolaidos neturi
            If checkProcentineNuolaida.Checked = True Then
                ' Percent discount is rounded to cents first: 200.00 at 15% takes off 30.00,
                ' leaving 170.00.
                suma = suma - Math.Round(suma * nuolaidosDydis / 100, 2, MidpointRounding.AwayFromZero)
            Else
                ' A fixed discount is taken off as entered. For example, 200.00 less 25 leaves
                ' 175.00.
                suma = suma - nuolaidosDydis
            End If

        End If

        ' The net is rounded to cents first, and VAT is worked out from it, as the invoice stores
        ' and prints them.
        suma = Math.Round(suma, 2, MidpointRounding.AwayFromZero)
        Try
            ' 170.00 at rate 21 gives 35.70, gross 205.70. If this throws, pvm stays 0.
            pvm = Math.Round(suma * tarifas / 100, 2, MidpointRounding.AwayFromZero)
        Catch ex As Exception
            'Do nothing

        End Try

        visoSuma = suma + pvm

        txtSuma.Text = suma.ToString("N2")
        txtPVMSuma.Text = pvm.ToString("N2")
        txtVisoSuma.Text = visoSuma.ToString("N2")
    End Sub
    Friend Sub kurtiNaujaFaktura()

        cmbNuolaida.SelectedIndex = 0

        ' Precision and the VAT choice start from the values kept in My.Settings.
        cmbTikslumas.Text = My.Settings.tikslumas
        lblFakturosID.Text = ""
        tabcontrolFakturos.SelectTab(1)
        tabNaujas.Text = "Nauja"
        btnIrasytiFaktura.Text = "Įrašyti"

        IsvalytiLaukelius()
        uzkrautiSerijuSarasa()

        UzkrautiPvmTarifuSarasa()

        CmbPvmPasirinkimas.SelectedIndex = My.Settings.paskutinisNaudotasPVM


        dateFakturos.Enabled = True
        dateApmokejimo.Enabled = True
        ' Viewing an invoice locks these too, so a new invoice after a view unlocks them.
        cmbFakturosSerija.Enabled = True
        checkAutoNr.Enabled = True
        CmbPvmPasirinkimas.Enabled = True
        cmbTikslumas.Enabled = True
        dateApmokejimo.Value = dateApmokejimo.Value.AddDays(30)
        checkKreditine.AutoCheck = True
        txtValiuta.ReadOnly = False
        cmbNuolaida.Enabled = True
        checkProcentineNuolaida.AutoCheck = True
        txtNuolaidosDydis.ReadOnly = False
        DataGridView2.ReadOnly = False
        checkAtvirkstinisPVM.AutoCheck = True
        checkIsankstine.AutoCheck = True
        checkApmoketa.AutoCheck = True
        ' VAT invoice is on by default, and it is switched back off for a company that does not
        ' pay VAT after the VAT controls are hidden.
        checkPvmSaskaita.Checked = True
        If EinamaImone.arPvmMoketojas = False Then
            nePvmMoketojasNustatymai()
            checkPvmSaskaita.Checked = False
        End If


        ' Recipient fields stay read-only, so a recipient is filled in through the Gavejai form
        ' opened by btnPasirinktiGaveja.
        btnPasirinktiGaveja.Enabled = True
        disableEnableGavejoLaukeliai(True)

    End Sub

    Private Sub btnNauja_Click(sender As Object, e As EventArgs) Handles btnNauja.Click
        ' Opens the creation menu just below the button's bottom edge.
        kurtiKontekstinisMeniu.Show(btnNauja, 0, btnNauja.Height)

    End Sub

    Private Sub btnPasirinktiGaveja_Click(sender As Object, e As EventArgs) Handles btnPasirinktiGaveja.Click
        Gavejai.Show()

    End Sub
    ''' <summary>
    ''' Only controls placed directly in GroupBox1 are cleared, so text boxes or check boxes inside
    ''' nested containers keep their values.
    ''' </summary>
    Private Sub IsvalytiLaukelius()
        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf (ctrl) Is TextBox Then
                ctrl.Text = ""
            End If
            If TypeOf (ctrl) Is CheckBox Then
                DirectCast(ctrl, CheckBox).Checked = False
            End If
        Next

        lblID.Text = ""
        lblFakturosID.Text = ""
        dateFakturos.Value = Date.Today
        dateApmokejimo.Value = Date.Today
        txtValiuta.Text = "EUR"
        cmbNuolaida.SelectedIndex = 0
        cmbNuolaida.CausesValidation = True
        checkProcentineNuolaida.Checked = False
        checkApmoketa.Checked = False
        CheckIssaugotiPirkejaIDb.Visible = False
        checkAtvirkstinisPVM.Checked = False
        checkIsankstine.Checked = False
        checkKreditine.Checked = False

        ' The binding is dropped first because the Rows collection of a data-bound DataGridView
        ' cannot be cleared directly.
        DataGridView2.DataSource = Nothing
        DataGridView2.Rows.Clear()
        If EinamaImone.arPvmMoketojas = False Then
            nePvmMoketojasNustatymai()
        End If
    End Sub

    Private Sub btnIrasytiFaktura_Click(sender As Object, e As EventArgs) Handles btnIrasytiFaktura.Click
        ' Saving starts by reading the form's fields through gautiFakturosDuomenisIsFormos.
        gautiFakturosDuomenisIsFormos()


    End Sub

End Class
