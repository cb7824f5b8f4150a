
' Fills and drives the invoice form: one path builds a new invoice from a WooCommerce order, the
' other loads a stored invoice with its buyer and line items from the database. Both paths reload
' the series list, set the buyer fields and the line grid DataGridView2, and finish with rows in
' the grid whose sums are derived from price and quantity. The remaining handlers serve the
' invoice list DataGridView1 and the form's controls: paired checkboxes that clear each other,
' grid formatting driven by cmbTikslumas, numbering from a series' last invoice, and menu items
' that pass the chosen list row to viewing, copying, deletion or PDF output. Setting a checkbox or
' combo in code raises its handler here, so several steps set off others, such as series
' attributes being re-applied.
Partial Public Class Fakturos
    Inherits Form

    ''' <summary>
    ''' Užpildo laukelius eilutėmis iš užsakymo duomenų
    ''' </summary>
    ''' <param name="uzsakymas"></param>
    ''' <param name="vienaEilute"></param>
    Friend Sub uzpildytiUzsakymoDuomenimis(uzsakymas As WooCommerceNET.WooCommerce.v3.Order, Optional vienaEilute As Boolean = False)
        Dim eilute As DataGridViewRow
        Dim dr As Integer

        ' IsvalytiLaukelius runs before any field is set, so whatever it resets is overwritten by
        ' the values below and not the other way round.
        IsvalytiLaukelius()

        uzkrautiSerijuSarasa()

        cmbTikslumas.Text = My.Settings.tikslumas
        dateFakturos.Value = Date.Today
        ' The due date is derived from the invoice date, so an invoice dated today is due seven
        ' days later.
        dateApmokejimo.Value = dateFakturos.Value.AddDays(7)
        checkApmoketa.Checked = False
        checkKreditine.Checked = False
        ' When this changes the state, checkIsankstine_CheckStateChanged runs: it unchecks
        ' checkKreditine and applies the attributes of the current series.
        checkIsankstine.Checked = True
        CheckIssaugotiPirkejaIDb.Visible = True

        Dim ArFirma As Boolean = False
        ' A non-empty company name decides that the buyer is looked up and filled in as a company;
        ' otherwise "first_name last_name" is used as the name and the buyer is marked as a
        ' private person.
        If Not String.IsNullOrEmpty(uzsakymas.billing.company) Then ArFirma = True

        Dim pirkejoID As Integer

        'Patikrinam ar jau egzistuoja gavėjas
        'Handlinam firmą ir fizinį asmenį
        If ArFirma Then
            ' A result of 0 is treated below as no stored buyer with a similar name.
            pirkejoID = Gavejas.RastiPanasuPavadinima(uzsakymas.billing.company)
        Else
            pirkejoID = Gavejas.RastiPanasuPavadinima(uzsakymas.billing.first_name & " " & uzsakymas.billing.last_name)
        End If


        'Patikrina ar yra toks pirkėjas
        'Jei yra, neleidžia pažymėti kad jį išsaugotų (nes jau išsaugotas)
        'Jei nėra, leidžia jį išsaugoti
        If pirkejoID = 0 Then
            CheckIssaugotiPirkejaIDb.Checked = True
            ' lblID is emptied because the buyer has no stored record yet, which is also why
            ' saving is offered.
            lblID.Text = ""
            If ArFirma Then
                txtGPavadinimas.Text = uzsakymas.billing.company
            Else
                txtGPavadinimas.Text = uzsakymas.billing.first_name & " " & uzsakymas.billing.last_name
                checkGavejasFizinis.Checked = True
            End If

            ' In VB, comparing with "" is also true for Nothing, so address_2 is left out whenever
            ' it is missing or empty; the other parts are always joined with ", ".
            If uzsakymas.billing.address_2 = "" Then
                txtGAdresas.Text = uzsakymas.billing.address_1 & ", " & uzsakymas.billing.postcode & ", " & uzsakymas.billing.city & ", " & uzsakymas.billing.state & ", " & uzsakymas.billing.country
            Else
                txtGAdresas.Text = uzsakymas.billing.address_1 & ", " & uzsakymas.billing.address_2 & ", " & uzsakymas.billing.postcode & ", " & uzsakymas.billing.city & ", " & uzsakymas.billing.state & ", " & uzsakymas.billing.country
            End If

            txtGTelefonas.Text = uzsakymas.billing.phone
            txtGElpastas.Text = uzsakymas.billing.email.ToLower
        Else 'Jei pavyko rasti buvusį pirkėją
            CheckIssaugotiPirkejaIDb.Checked = False
            'išrenkam visus ID pirkėjo duomenis
            Dim g As New Gavejas
            Dim GavejasInfo() As Object

            ' The returned array is read by position: 0 to lblID, 1 to 6 into the name, code,
            ' txtGPvm, address, phone and e-mail boxes, and 7 holding "1" for a private person.
            GavejasInfo = g.gautiGavejaPagalID(pirkejoID.ToString)

            lblID.Text = GavejasInfo(0).ToString
            txtGPavadinimas.Text = GavejasInfo(1).ToString
            txtGKodas.Text = GavejasInfo(2).ToString
            txtGPvm.Text = GavejasInfo(3).ToString
            txtGAdresas.Text = GavejasInfo(4).ToString
            txtGTelefonas.Text = GavejasInfo(5).ToString
            txtGElpastas.Text = GavejasInfo(6).ToString

            If GavejasInfo(7).ToString = "1" Then
                checkGavejasFizinis.Checked = True
            Else
                checkGavejasFizinis.Checked = False
            End If

        End If

        'Handlinam prekes/paslaugas
        If vienaEilute = False Then     'Jei ne viena eilutė, pridedam visas užsakymo prekes

            ' In full mode each line item becomes one row with unit "vnt.", its price and its
            ' quantity; the sum columns are left for the recalculation at the end.
            For Each Preke As WooCommerceNET.WooCommerce.v2.OrderLineItem In uzsakymas.line_items
                dr = DataGridView2.Rows.Add()
                eilute = DataGridView2.Rows(dr)
                eilute.Cells("colPavadinimas").Value = Preke.name
                eilute.Cells("colMatVnt").Value = "vnt."
                eilute.Cells("colKaina").Value = Preke.price
                eilute.Cells("colKiekis").Value = Preke.quantity
            Next
        Else

            ' Single-row mode folds all products into one row priced at total minus
            ' shipping_total, so with total 57.50 and shipping 7.50 the row is 50.00 and the
            ' shipping row below adds 7.50, giving back 57.50.
            dr = DataGridView2.Rows.Add()
            eilute = DataGridView2.Rows(dr)
            eilute.Cells("colPavadinimas").Value = "Užsakymas #" & uzsakymas.id
            eilute.Cells("colMatVnt").Value = "vnt."
            eilute.Cells("colKaina").Value = uzsakymas.total - uzsakymas.shipping_total
            eilute.Cells("colKiekis").Value = 1D
        End If

        'Pridedam prekių pristatymą
        ' The shipping row is added in both modes, named after the first shipping line; an order
        ' with none, such as a virtual product, gets no shipping row.
        If uzsakymas.shipping_lines.Count > 0 Then
            dr = DataGridView2.Rows.Add()
            eilute = DataGridView2.Rows(dr)
            ' The price comes from the order's shipping_total, not from the first line, so several
            ' shipping lines end up as one row under the first title.
            eilute.Cells("colPavadinimas").Value = uzsakymas.shipping_lines(0).method_title
            eilute.Cells("colMatVnt").Value = "vnt."
            eilute.Cells("colKaina").Value = uzsakymas.shipping_total
            eilute.Cells("colKiekis").Value = 1D
        End If

        'Perskaičiuojam sumą
        paskaiciuotiDataGridSumas(Nothing)
        ' uzkrautiSumas follows paskaiciuotiDataGridSumas, as in the other handlers here, and both
        ' run only once every row, shipping included, is in the grid.
        uzkrautiSumas()
    End Sub

    ''' <summary>
    ''' Loads a stored invoice by its ID: header fields and flags first, then precision, reverse VAT
    ''' and discount, then the buyer, and finally the lines. A parse failure in the precision,
    ''' prepayment or reverse VAT field shows an error and returns early, leaving the buyer and
    ''' lines unloaded.
    ''' </summary>
    Friend Sub uzpildytiFakturosDuomenimis(pasirinktosEilutesID As String)
        Dim f As New Faktura

        'Išrenkam visus laukelius
        Dim fakturosDuomenys() As Object = Faktura.gautiFakturaPagalID(pasirinktosEilutesID)
        ' fakturosDuomenys is read by position; index 0 is the invoice ID, used again below to
        ' fetch the lines.
        lblFakturosID.Text = fakturosDuomenys(0).ToString
        uzkrautiSerijuSarasa()
        ' Setting the series raises cmbFakturosSerija_SelectedIndexChanged, which may load a next
        ' number and check series flags; the stored number and flags are assigned after it, so the
        ' stored values win.
        cmbFakturosSerija.SelectedItem = fakturosDuomenys(1).ToString
        txtFakturosNumeris.Text = fakturosDuomenys(2).ToString
        Dim pirkejoID As String = fakturosDuomenys(3).ToString
        ' The dates are assigned from strings, so VB converts them using the current culture.
        dateFakturos.Value = fakturosDuomenys(4).ToString
        If Not TypeOf fakturosDuomenys(5) Is DBNull Then
            ' A DBNull payment date means the invoice was stored without a term; the checkbox is
            ' set instead and dateApmokejimo keeps its current value.
            dateApmokejimo.Value = fakturosDuomenys(5).ToString
        Else
            checkNepausdintiApmTermino.Checked = True
        End If

        ' Stored flags use "1" for true; any other value unchecks the box.
        If fakturosDuomenys(6).ToString = "1" Then
            checkApmoketa.Checked = True
        Else
            checkApmoketa.Checked = False
        End If

        txtPastabos.Text = fakturosDuomenys(7).ToString

        If fakturosDuomenys(11).ToString = "1" Then      'Kredtinė
            checkKreditine.Checked = True
        Else
            checkKreditine.Checked = False
        End If

        txtValiuta.Text = fakturosDuomenys(12).ToString

        If fakturosDuomenys(13).ToString = "1" Then      'PVM sąskaita
            checkPvmSaskaita.Checked = True
        Else
            checkPvmSaskaita.Checked = False
        End If

        Dim dbTikslumas As Integer
        Try
            ' The precision is kept in dbTikslumas, since the line sums below are rounded to that
            ' many decimal places.
            dbTikslumas = Integer.Parse(fakturosDuomenys(16))
        Catch ex As Exception
            MessageBox.Show("Nepataisoma klaida apdorojant faktūros tikslumo laukelį.", "Klaida", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        cmbTikslumas.Text = dbTikslumas.ToString

        Dim dbArIsankstine As Integer
        Try
            dbArIsankstine = Integer.Parse(fakturosDuomenys(17))
        Catch ex As Exception
            MessageBox.Show("Nepataisoma klaida apdorojant faktūros arisankstine laukelį.", "Klaida", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If dbArIsankstine = 1 Then      'Avanso sąskaita
            checkIsankstine.Checked = True
        Else
            checkIsankstine.Checked = False
        End If

        Dim dbArAtvirkstinis As Integer

        Try
            ' The VAT ID in field 29 decides the reverse VAT flag; a returned 1 checks the box.
            dbArAtvirkstinis = Pvm.ArAtvirkstinis(fakturosDuomenys(29).ToString)
        Catch ex As Exception
            MessageBox.Show("Nepataisoma klaida apdorojant faktūros aratvirkstinispvm laukelį.", "Klaida", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If dbArAtvirkstinis = 1 Then      'atvirkstinis PVM
            checkAtvirkstinisPVM.Checked = True
        Else
            checkAtvirkstinisPVM.Checked = False
        End If

        If EinamaImone.arPvmMoketojas Then
            ' CmbPvmIds and CmbPvmPasirinkimas are filled as parallel lists, so the index of the
            ' stored ID also selects its display text; an ID missing from the list gives -1 and
            ' clears both selections.
            CmbPvmIds.SelectedIndex = CmbPvmIds.Items.IndexOf(fakturosDuomenys(29).ToString)
            CmbPvmPasirinkimas.SelectedIndex = CmbPvmIds.SelectedIndex
        End If

        Dim arNuolaidaIseilutes As Boolean = False
        ' A non-zero field 14 is an invoice-wide discount (mode 2) stored scaled by 100, so "1050"
        ' is shown as 10.5; field 15 holding "1" marks it as a percentage.
        If fakturosDuomenys(14).ToString <> "0" Then
            arNuolaidaIseilutes = True
            cmbNuolaida.SelectedIndex = 2
            txtNuolaidosDydis.Visible = True
            checkProcentineNuolaida.Visible = True
            txtNuolaidosDydis.Text = Decimal.Parse(fakturosDuomenys(14) / 100.0).ToString
            If fakturosDuomenys(15) = "1" Then       'Ar procentine nuolaida
                checkProcentineNuolaida.Checked = True
            Else
                checkProcentineNuolaida.Checked = False
            End If
        Else
            cmbNuolaida.SelectedIndex = 0
            txtNuolaidosDydis.Visible = False
            txtNuolaidosDydis.Text = ""
            checkProcentineNuolaida.Visible = False
            checkProcentineNuolaida.Checked = False
        End If

        'Pirkėjas
        Dim g As New Gavejas
        Dim gavejoInfo() As Object
        ' The buyer is loaded by the ID stored in field 3; positions 0 to 7 match the order path,
        ' and 8 and 9 add txtGGavo and txtGPareigos.
        gavejoInfo = g.gautiGavejaPagalID(pirkejoID)

        'Pirkėjo dalis    
        lblID.Text = gavejoInfo(0).ToString
        txtGPavadinimas.Text = gavejoInfo(1).ToString
        txtGKodas.Text = gavejoInfo(2).ToString
        txtGPvm.Text = gavejoInfo(3).ToString
        txtGAdresas.Text = gavejoInfo(4).ToString
        txtGTelefonas.Text = gavejoInfo(5).ToString
        txtGElpastas.Text = gavejoInfo(6).ToString

        If gavejoInfo(7) = "1" Then
            checkGavejasFizinis.Checked = True
        Else
            checkGavejasFizinis.Checked = False
        End If
        txtGGavo.Text = gavejoInfo(8).ToString
        txtGPareigos.Text = gavejoInfo(9).ToString

        'pridedam faktūros detalizaciją
        Dim duomenuLentele As DataSet = f.gautiFakturosDetalizacijaPagalID(fakturosDuomenys(0).ToString)
        DataGridView2.AutoGenerateColumns = False
        ' The property names must match the detail query's column names exactly; the expressions
        ' divide stored integers by 10 to the power tikslumas, so kaina 12345 at tikslumas 2 reads
        ' 123.45.
        DataGridView2.Columns(0).DataPropertyName = "pavadinimas"
        DataGridView2.Columns(1).DataPropertyName = "matavimovnt"
        DataGridView2.Columns(2).DataPropertyName = "kaina/(POWER(10,tikslumas)/1.0)"
        DataGridView2.Columns(3).DataPropertyName = "kiekis/(POWER(10,tikslumas)/1.0)"
        DataGridView2.Columns(4).DataPropertyName = "suma"
        ' Without an invoice-wide discount, the first line with a non-zero discount switches to
        ' per-line mode 1 and decides from its column 5 whether the discount is a percentage; if
        ' no line has one, mode 0 stays.
        If arNuolaidaIseilutes = False Then      'Kai nuolaida eilutei nenustatyta, tikrinam ar yra datagrido stulpelis
            For Each Eilutes As DataRow In duomenuLentele.Tables(0).Rows
                If Eilutes(4).ToString <> "0" Then
                    cmbNuolaida.SelectedIndex = 1
                    cmbNuolaida.CausesValidation = True
                    DataGridView2.Columns(5).DataPropertyName = "nuolaidaeilutei/(POWER(10,tikslumas)/1.0)"
                    'Tirkinam kokio tipo nuolaida (1 eilut yra teisinga nuolaida imam pirma (o paprastai ir vienintele))
                    If Eilutes(5).ToString = "1" Then
                        checkProcentineNuolaida.Checked = True
                    Else
                        checkProcentineNuolaida.Checked = False
                    End If
                    Exit For
                Else
                    cmbNuolaida.SelectedIndex = 0
                    cmbNuolaida.CausesValidation = True
                End If
            Next
        End If
        ' Formats are set before the lines are copied in so the values render with the invoice's
        ' precision.
        nustatytiDatagridTiksluma()
        ' The lines are copied in only after the column bindings and formats above are set.
        Helper.uzpildytiLentele(DataGridView2, duomenuLentele.Tables(0))

        Dim arYraNuolaidosStulpelis As Boolean = False
        ' Columns 5 and 6 are touched only when colNuolaida is present in the grid.
        If DataGridView2.Columns.Contains("colNuolaida") Then
            arYraNuolaidosStulpelis = True
        End If

        For Each row As DataGridViewRow In DataGridView2.Rows()
            ' The line sum is recalculated from price times quantity instead of being taken from
            ' the stored sum, rounded to dbTikslumas places as when the line was typed.
            row.Cells(4).Value = Math.Round(CDec(row.Cells(2).Value) * CDec(row.Cells(3).Value), dbTikslumas, MidpointRounding.AwayFromZero)        'suskaičiuojam ir patalpinam datagrid sumą

            If arYraNuolaidosStulpelis Then
                If checkProcentineNuolaida.Checked Then
                    ' For a percentage, a sum of 200.00 with 10 gives 200 - 20 = 180.00, rounded
                    ' to dbTikslumas places; an amount of 15 in the branch below gives 185 without
                    ' rounding.
                    row.Cells(6).Value = Math.Round(row.Cells(4).Value - ((row.Cells(4).Value * row.Cells(5).Value) / 100), dbTikslumas, MidpointRounding.AwayFromZero)
                Else
                    row.Cells(6).Value = row.Cells(4).Value - row.Cells(5).Value
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Formats price, quantity and sum columns as "N" plus the chosen precision, so 2 gives "N2"
    ''' and an empty cell shows "0,00"; the discount columns follow only when they exist.
    ''' </summary>
    Private Sub nustatytiDatagridTiksluma()
        'užkraunam tikslumo lentelę pagal kombo laukelio nustatymus, default Mcany  formatą priskiria ISO lokalės nustatymus (pvz.Lietuvoje taškas kaip skaitmeninis atskyriklis, t.n kableliu (Eurais) atskirti procentai jau būtų X.YZ, o ne X,YZ)
        DataGridView2.Columns(2).DefaultCellStyle.Format = "N" & cmbTikslumas.Text
        DataGridView2.Columns(2).DefaultCellStyle.NullValue = "0," & String.Join("", Enumerable.Repeat("0", CInt(cmbTikslumas.Text)))
        DataGridView2.Columns(3).DefaultCellStyle.Format = "N" & cmbTikslumas.Text
        DataGridView2.Columns(3).DefaultCellStyle.NullValue = "0," & String.Join("", Enumerable.Repeat("0", CInt(cmbTikslumas.Text)))
        DataGridView2.Columns(4).DefaultCellStyle.Format = "N" & cmbTikslumas.Text
        DataGridView2.Columns(4).DefaultCellStyle.NullValue = "0," & String.Join("", Enumerable.Repeat("0", CInt(cmbTikslumas.Text)))

        If DataGridView2.Columns.Contains("colNuolaida") Then
            DataGridView2.Columns(5).DefaultCellStyle.Format = "N" & cmbTikslumas.Text
            DataGridView2.Columns(5).DefaultCellStyle.NullValue = "0," & String.Join("", Enumerable.Repeat("0", CInt(cmbTikslumas.Text)))
            DataGridView2.Columns(6).DefaultCellStyle.Format = "N" & cmbTikslumas.Text
            DataGridView2.Columns(6).DefaultCellStyle.NullValue = "0," & String.Join("", Enumerable.Repeat("0", CInt(cmbTikslumas.Text)))
        End If
    End Sub

    Private Sub btnIsvalyti_Click(sender As Object, e As EventArgs) Handles btnIsvalyti.Click
        ' Fields are cleared only after a Yes answer.
        Dim atsakymas As MsgBoxResult = MessageBox.Show("Ar tikrai norite išvalyti visus užpildytus laukelius?", "Patvirtinkite", MessageBoxButtons.YesNo)
        If atsakymas = MsgBoxResult.Yes Then
            IsvalytiLaukelius()
        End If
    End Sub

    Private Sub checkProcentineNuolaida_CheckedChanged(sender As Object, e As EventArgs) Handles checkProcentineNuolaida.CheckedChanged
        ' The percentage flag changes how column 5 is applied, so the grid sums and the totals are
        ' recomputed.
        paskaiciuotiDataGridSumas(Nothing)
        uzkrautiSumas()
    End Sub

    Private Sub btnIstrinti_Click(sender As Object, e As EventArgs) Handles btnIstrinti.Click
        Try
            'Paimam paskutinę pažymėtą eilutės indeksą
            Dim dr As Integer = DataGridView1.SelectedRows(0).Index
            ' Series and number from columns 0 and 1 serve only the confirmation text; the ID for
            ' deletion comes from GautiPasirinktosEilutesFakturosID.
            Dim fakturosSerija As String = DataGridView1(0, dr).Value
            Dim fakturosNumeris As String = DataGridView1(1, dr).Value
            Dim perspejimoPranesimas As String = "Ar tikrai norite ištrint faktūrą " & fakturosSerija & " " & fakturosNumeris & "?"
            Dim atsakymas As MsgBoxResult = MessageBox.Show(perspejimoPranesimas, "Patvirtinkite", MessageBoxButtons.YesNo)
            If atsakymas = MsgBoxResult.Yes Then
                Dim f As New Faktura
                Dim pasirinktosEilutesID As String = GautiPasirinktosEilutesFakturosID()
                Dim arIstrinta As Boolean = f.trintiPagalID(pasirinktosEilutesID)
                If arIstrinta = True Then
                    MessageBox.Show("Faktūra ištrinta.")
                    ' The list is reloaded only after a successful deletion.
                    uzkrautiFakturas()
                Else
                    MessageBox.Show("Klaida trinant faktūrą!")
                End If
            End If
        Catch ex As ArgumentOutOfRangeException
            MessageBox.Show("Nepasirinkta nei viena eilutė!")
        Catch ex As Exception
            MessageBox.Show("Nenumatyta klaida!")
        End Try
    End Sub

    Private Sub txtNuolaidosDydis_Validated(sender As Object, e As EventArgs) Handles txtNuolaidosDydis.Validated
        ' Only the totals are reloaded here; the grid row sums are left as they are.
        uzkrautiSumas()
    End Sub

    Private Sub DataGridView2_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles DataGridView2.DefaultValuesNeeded
        If e.Row.DataGridView.Columns.Contains("colNuolaida") Then
            ' New rows start with a discount of "0" whenever the discount column exists.
            e.Row.Cells("colNuolaida").Value = "0"
        End If
    End Sub

    Private Sub DataGridView2_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        ' Handling DataError shows this message for any cell conversion failure in place of the
        ' grid's default error dialog.
        MessageBox.Show("Netinkamas skaičiaus formatas. Sveikąją skaičiaus dalį nuo dešimtainės atskirkite kableliu!")
    End Sub

    ''' <summary>
    ''' The list's columns are formatted after each load, also when the grid binds again on being
    ''' shown, as after a load made while the list page was hidden.
    ''' </summary>
    Private Sub DataGridView1_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        formatuotiStulpelius()
    End Sub

    Private Sub DataGridView1_ColumnAdded(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridView1.ColumnAdded
        ' Each column added to the invoice list gets String as its value type, whatever the bound
        ' data holds.
        e.Column.ValueType = GetType(String)
    End Sub

    Private Sub Fakturos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    Private Sub cmbTikslumas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTikslumas.SelectedIndexChanged
        ' Changing precision reformats the columns only; stored cell values are not rounded again.
        nustatytiDatagridTiksluma()
    End Sub

    Private Sub PeržiūrėtiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PeržiūrėtiToolStripMenuItem.Click
        perduotiEilute(False)
    End Sub

    Private Sub NaujaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NaujaToolStripMenuItem.Click
        kurtiNaujaFaktura()
    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        ' Double-clicks on the header row (index -1) and with buttons other than the left are
        ' ignored.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        If e.Button = MouseButtons.Left Then
            perduotiEilute(False)
        End If
    End Sub

    Private Sub PagalPažymėtąToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PagalPažymėtąToolStripMenuItem.Click
        ' The form is loaded from the existing invoice only when passing the row with True
        ' succeeds.
        If perduotiEilute(True) Then uzkrautiTabPagalEsama()
    End Sub


    Private Sub GeneruotiPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeneruotiPDFToolStripMenuItem.Click
        ' Uses the language already set in FKalba.
        If perduotiEilute(False) Then gautiFakturosDuomenisIsFormos()

    End Sub

    Private Sub GeneruotiPDFAnglųKToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeneruotiPDFAnglųKToolStripMenuItem.Click
        ' "en-US" gives the English PDF.
        GeneruotiPDFKalba("en-US")
    End Sub

    Private Sub GeneruotiPDFLietuviųanglųKToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeneruotiPDFLietuviųanglųKToolStripMenuItem.Click
        ' An empty language gives the Lithuanian and English PDF.
        GeneruotiPDFKalba("")
    End Sub

    ''' <summary>
    ''' The chosen invoice's PDF in the given language ("" for both), the setting left as it was.
    ''' </summary>
    Private Sub GeneruotiPDFKalba(kalba As String)
        ' The old setting is restored in Finally, so it comes back even when generation throws.
        Dim nustatytaKalba As String = My.Settings.FKalba
        My.Settings.FKalba = kalba
        Try
            If perduotiEilute(False) Then gautiFakturosDuomenisIsFormos()
        Finally
            My.Settings.FKalba = nustatytaKalba
        End Try
    End Sub

    Private Sub checkGavejasFizinis_CheckedChanged(sender As Object, e As EventArgs) Handles checkGavejasFizinis.CheckedChanged
        ' Only the labels change; the field values stay.
        If checkGavejasFizinis.Checked Then
            lblImonesKodas.Text = "Pirkėjo kodas"
            lblPavadinimas.Text = "Vardas Pavardė"
        Else
            lblImonesKodas.Text = "Įmonės kodas"
            lblPavadinimas.Text = "Pavadinimas"
        End If
    End Sub

    Private Sub checkIsankstine_CheckStateChanged(sender As Object, e As EventArgs) Handles checkIsankstine.CheckStateChanged
        ' Prepayment and credit exclude each other; every state change of prepayment also
        ' re-applies the series attributes.
        If checkIsankstine.Checked Then
            checkKreditine.Checked = False
        End If
        TikrinamSerijosAtributus()
    End Sub

    Private Sub checkKreditine_CheckedChanged(sender As Object, e As EventArgs) Handles checkKreditine.CheckedChanged
        ' Unchecking prepayment raises its handler, which re-applies the series attributes again.
        If checkKreditine.Checked Then
            checkIsankstine.Checked = False
        End If
    End Sub

    Private Sub checkPvmSaskaita_CheckedChanged(sender As Object, e As EventArgs) Handles checkPvmSaskaita.CheckedChanged
        ' The VAT rate can be chosen only on a VAT invoice; totals are reloaded either way.
        If Not checkPvmSaskaita.Checked Then
            CmbPvmPasirinkimas.Enabled = False
        Else
            CmbPvmPasirinkimas.Enabled = True
        End If
        uzkrautiSumas()
    End Sub

    Private Sub checkApmoketa_CheckedChanged(sender As Object, e As EventArgs) Handles checkApmoketa.CheckedChanged
        If checkApmoketa.Checked Then
            lblApmokejimoData.Visible = True
            dateApmokejimoDataPicker.Visible = True
            ' "Apmokėta." is added only to empty notes and removed only while the notes are still
            ' exactly that text, so notes the user typed are left alone.
            If txtPastabos.Text = "" Then
                txtPastabos.Text = "Apmokėta."
            End If
        Else
            lblApmokejimoData.Visible = False
            dateApmokejimoDataPicker.Visible = False
            If txtPastabos.Text = "Apmokėta." Then
                txtPastabos.Text = ""
            End If
        End If
    End Sub

    Private Sub checkRodytiTikApmoketas_CheckedChanged(sender As Object, e As EventArgs) Handles checkRodytiTikApmoketas.CheckedChanged
        ' Unchecking the other filter raises its handler, so the list can be reloaded twice in one
        ' click.
        If checkRodytiTikApmoketas.Checked Then
            checkRodytiTikNeapmoketas.Checked = False
        End If
        uzkrautiFakturas()
    End Sub

    Private Sub checkRodytiTikNeapmoketas_CheckedChanged(sender As Object, e As EventArgs) Handles checkRodytiTikNeapmoketas.CheckedChanged
        If checkRodytiTikNeapmoketas.Checked Then
            checkRodytiTikApmoketas.Checked = False
        End If
        uzkrautiFakturas()
    End Sub

    ''' <summary>
    ''' Computes the next number for the chosen series, keeping its width. If the series has no
    ''' invoice yet, it starts from zeros of the series' number length, so length 4 gives "0000" and
    ''' then "0001"; a last number "0042" gives "0043". A number that does not parse leaves the
    ''' field unchanged.
    ''' </summary>
    Private Sub uzkrautiNumeriPagalSerija()
        Dim F As New Faktura
        Dim sn() As String = F.gautiPaskutinesFakturosSerijaIrNumeri(cmbFakturosSerija.Text)
        ' In VB a String compared with Nothing is also equal when empty, so empty results count as
        ' no previous invoice.
        If sn(0) = Nothing And sn(1) = Nothing Then
            sn(0) = cmbFakturosSerija.SelectedItem.ToString
            sn(1) = StrDup(Serija.GautiNumerioIlgiPagalSerija(sn(0)), "0")
        End If
        Dim numeris As String = sn(1)
        Dim numerioIlgis As Integer = sn(1).Length
        Dim senasNumeris As Integer
        Try
            senasNumeris = Integer.Parse(numeris)
        Catch ex As Exception
            Exit Sub
        End Try
        Dim naujasNumeris As Integer = senasNumeris + 1
        Dim nauja As String
        Try
            ' PadLeft only widens, so "9999" becomes "10000", one digit longer than the series
            ' width.
            nauja = naujasNumeris.ToString.PadLeft(numerioIlgis, "0")
            txtFakturosNumeris.Text = nauja
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uzkrautiSerijuSarasa()
        Dim f As New Faktura
        ' The list is rebuilt from gautiSerijuSarasa, which drops the current selection.
        Dim Serijos As List(Of String) = f.gautiSerijuSarasa
        If cmbFakturosSerija.Items.Count > 0 Then
            cmbFakturosSerija.Items.Clear()
        End If
        For i = 0 To Serijos.Count - 1
            cmbFakturosSerija.Items.Add(Serijos(i))
        Next
    End Sub

    Private Sub UzkrautiPvmTarifuSarasa()
        ' CmbPvmIds holds element 0 of each rate and CmbPvmPasirinkimas its display text at the
        ' same index, so the two lists must be filled together.
        Dim PvmTarifuSarasas As List(Of String()) = Pvm.GautiPvmTarifus()
        CmbPvmPasirinkimas.Items.Clear()
        CmbPvmIds.Items.Clear()
        If Not IsNothing(PvmTarifuSarasas) Then
            For Each PvmTipas As String() In PvmTarifuSarasas
                CmbPvmIds.Items.Add(PvmTipas.GetValue(0))
                If PvmTipas.GetValue(3) = Nothing Then
                    CmbPvmPasirinkimas.Items.Add(PvmTipas.GetValue(1))
                Else
                    ' Element 3 is stored scaled by 100, so "2100" is shown as "name - 21%".
                    CmbPvmPasirinkimas.Items.Add(PvmTipas.GetValue(1) & " - " & PvmTipas.GetValue(3) / 100 & "%")
                End If
            Next
        End If
    End Sub

    Private Sub checkAutoNr_CheckStateChanged(sender As Object, e As EventArgs) Handles checkAutoNr.CheckStateChanged
        ' With auto numbering the field is read-only and a number is computed only when a series
        ' is selected; turning it off leaves the current number editable.
        If checkAutoNr.Checked Then
            txtFakturosNumeris.ReadOnly = True
            If cmbFakturosSerija.SelectedItem IsNot Nothing Then
                uzkrautiNumeriPagalSerija()
                Exit Sub
            End If
        Else
            txtFakturosNumeris.ReadOnly = False
        End If
    End Sub

    Private Sub cmbFakturosSerija_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFakturosSerija.SelectedIndexChanged
        ' While the tab reads "Redaguoti" the stored number is kept; otherwise the next number for
        ' the new series is loaded.
        If tabNaujas.Text <> "Redaguoti" Then
            uzkrautiNumeriPagalSerija()
        End If
        TikrinamSerijosAtributus()
    End Sub

    ''' <summary>
    ''' Attributes are read by position: 0 prepayment, 1 reverse VAT, 2 credit. They only ever check
    ''' boxes, never uncheck them, so flags set by an earlier series remain; an empty series text is
    ''' skipped.
    ''' </summary>
    Private Sub TikrinamSerijosAtributus()
        If cmbFakturosSerija.Text <> "" Then
            Dim atributai() As Object = Faktura.GautiSerijosAtributus(cmbFakturosSerija.Text)
            If atributai(0).ToString = "1" Then
                checkIsankstine.Checked = True
            End If
            If atributai(1).ToString = "1" Then
                checkAtvirkstinisPVM.Checked = True
            End If
            If atributai(2).ToString = "1" Then
                checkKreditine.Checked = True
            End If
        End If
    End Sub


End Class
