''' <summary>
''' Exercises the invoice window Fakturos end to end: each test opens a seller company, makes series
''' AA, fills invoices through the form and saves them with btnIrasytiFaktura. Results are checked
''' in the form's totals, in the record from Faktura.gautiFakturaPagalID, and in PDF text. Stored
''' amounts are scaled by ten to the invoice's precision, so 125,00 at precision 2 is 12500 and
''' 89,36 at precision 3 is 89360. A PDF comes from loading a saved invoice with
''' uzkrautiTabPerziurai and pressing the same save button, after ParuostiPdf gives the path to
''' read.
''' </summary>
Public Class InvoiceTests

    <Fact>
    Sub J10_NaujaFakturaIssaugomaSuSumomis()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001"))
        SukurtiSerija("AA", 4)
        Dim f As Fakturos = NaujaFaktura("AA", {"Kėdė", "12,50", "2"}, {"Stalas", "100", "1"})
        f.CmbPvmPasirinkimas.SelectedIndex = 1
        ' 12,50 × 2 + 100 × 1 = 125,00 before VAT.
        Assert.Equal("125,00", f.txtSuma.Text)
        ' The buyer's VAT code, kept with the invoice's copy of the buyer.
        f.txtGPvm.Text = "LT111222333"
        f.btnIrasytiFaktura.PerformClick()
        Dim faktura As Object() = Global.Inviare.Faktura.gautiFakturaPagalID("1")
        ' The number is padded to the series' four digits.
        Assert.Equal("0001", faktura(2).ToString)
        Assert.Equal(12500L, faktura(8))
        ' Index 1 of CmbPvmPasirinkimas is 21 %: 125,00 × 0,21 = 26,25, stored as 2625.
        Assert.Equal(2625L, faktura(9))
        Assert.Equal("LT111222333", faktura(20))
        ' An amount past the Integer range once scaled is refused, not taken as the one before.
        Assert.Throws(Of OverflowException)(Function() Helper.stringToIntegerForDB("30000000"))
    End Sub

    <Fact>
    Sub J13_PerziurimosFakturosPdfTrimisKalbomis()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001"))
        SukurtiSerija("AA", 4)
        Dim f As Fakturos = NaujaFaktura("AA", {"Kėdė", "12,50", "2"}, {"Stalas", "100", "1"})
        f.CmbPvmPasirinkimas.SelectedIndex = 1
        f.btnIrasytiFaktura.PerformClick()
        Dim pdf As String = ParuostiPdf("AA0001.pdf")
        f.uzkrautiTabPerziurai("1")
        f.btnIrasytiFaktura.PerformClick()
        Dim lt As String = PdfTekstas(pdf)
        Assert.Contains("PVM SĄSKAITA FAKTŪRA", lt)
        Assert.Contains("Kėdė", lt)
        ' 151,25 is 125,00 plus 26,25 VAT; the same sum appears in words next.
        Assert.Contains("151,25", lt)
        Assert.Contains("Šimtas penkiasdešimt vienas EUR ir 25 ct.", lt)
        Assert.Contains("LT127300010000000001", lt)
        f.tabcontrolFakturos.SelectTab(0)
        f.DataGridView1.Rows(0).Selected = True
        Kviesti(f, "GeneruotiPDF")
        f.GeneruotiPDFAnglųKToolStripMenuItem.PerformClick()
        Dim en As String = PdfTekstas(pdf)
        Assert.Contains("VAT INVOICE", en)
        Assert.Contains("Seller:", en)
        Assert.Contains("One hundred and fifty-one EUR and 25 ct.", en)
        f.DataGridView1.Rows(0).Selected = True
        f.GeneruotiPDFLietuviųanglųKToolStripMenuItem.PerformClick()
        Dim abi As String = PdfTekstas(pdf)
        Assert.Contains("Pardavėjas / Seller:", abi)
        Assert.Contains("Šimtas penkiasdešimt vienas EUR ir 25 ct.", abi)
        Assert.Contains("One hundred and fifty-one EUR and 25 ct.", abi)
        ' Making the English and bilingual PDFs leaves the saved language setting FKalba at lt-LT.
        Assert.Equal("lt-LT", Global.Inviare.My.Settings.FKalba)
    End Sub

    <Fact>
    Sub J11_NuolaidosIrTikslumas()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        SukurtiSerija("AA", 4)
        ' Per line, in percent, at precision 3: 12,345 × 2 = 24,690, less 10 % = 22,221; totals in cents.
        Dim f As Fakturos = NaujaFaktura("AA")
        f.cmbTikslumas.Text = "3"
        f.cmbNuolaida.SelectedIndex = 1
        f.checkProcentineNuolaida.Checked = True
        ' The sixth value is the line's discount, 10.
        f.DataGridView2.Rows.Add("Kėdė", "vnt.", "12,345", "2", Nothing, "10")
        Kviesti(f, "paskaiciuotiDataGridSumas", New Object() {Nothing})
        f.btnIrasytiFaktura.PerformClick()
        ' 22,221 kept to cents is 22,22, stored scaled by 1000 for precision 3 as 22220.
        Assert.Equal(22220L, Global.Inviare.Faktura.gautiFakturaPagalID("1")(8))
        ' For the whole invoice, as an amount, at precision 3: 100 less 10,00 = 90,000.
        f = NaujaFaktura("AA", {"Stalas", "100", "1"})
        f.cmbTikslumas.Text = "3"
        f.cmbNuolaida.SelectedIndex = 2
        f.txtNuolaidosDydis.Text = "10"
        f.btnIrasytiFaktura.PerformClick()
        ' 90,000 × 1000 = 90000.
        Assert.Equal(90000L, Global.Inviare.Faktura.gautiFakturaPagalID("2")(8))
        ' For the whole invoice, in percent, at precision 2: 200 less 15 % = 170,00.
        f = NaujaFaktura("AA", {"Spinta", "200", "1"})
        f.cmbNuolaida.SelectedIndex = 2
        f.checkProcentineNuolaida.Checked = True
        f.txtNuolaidosDydis.Text = "15"
        f.btnIrasytiFaktura.PerformClick()
        ' At the default precision the scale is 100: 170,00 gives 17000.
        Assert.Equal(17000L, Global.Inviare.Faktura.gautiFakturaPagalID("3")(8))
        ' An emptied discount box counts as no discount.
        f.txtNuolaidosDydis.Text = ""
        Kviesti(f, "txtNuolaidosDydis_Validated", Nothing, EventArgs.Empty)
        ' txtSuma falls back to the undiscounted 200,00.
        Assert.Equal("200,00", f.txtSuma.Text)
    End Sub

    <Fact>
    Sub J12_RedagavimasIrNaujaPagalPazymeta()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        SukurtiSerija("AA", 4)
        Dim f As Fakturos = NaujaFaktura("AA", {"Stalas", "100", "1"})
        f.btnIrasytiFaktura.PerformClick()
        f.uzkrautiTabRedagavimui("1")
        f.DataGridView2.Rows(0).Cells("colKiekis").Value = "3"
        Kviesti(f, "paskaiciuotiDataGridSumas", New Object() {Nothing})
        f.btnIrasytiFaktura.PerformClick()
        ' 3 × 100 = 300,00, stored as 30000 in record 1 itself rather than in a new one.
        Assert.Equal(30000L, Global.Inviare.Faktura.gautiFakturaPagalID("1")(8))
        ' A new invoice after viewing one can choose its series again.
        f.uzkrautiTabPerziurai("1")
        Global.Inviare.My.MyProject.Forms.Pagrindine.Atidaryti_N_Fakturos_Langa()
        Assert.True(f.cmbFakturosSerija.Enabled)
        f.uzkrautiTabRedagavimui("1")
        ' uzkrautiTabPagalEsama starts a new invoice from the loaded one, so saving gives record
        ' 2, number 0002 and the same 300,00.
        f.uzkrautiTabPagalEsama()
        f.btnIrasytiFaktura.PerformClick()
        Dim nauja As Object() = Global.Inviare.Faktura.gautiFakturaPagalID("2")
        Assert.Equal("0002", nauja(2).ToString)
        Assert.Equal(30000L, nauja(8))
        ' The price typed, then a click on the grid's row for new entries and back: the price is kept
        ' and no line added (Mono's grid, bound to the table, added rows of its own and dropped it).
        f.uzkrautiTabRedagavimui("2")
        f.DataGridView2.CurrentCell = f.DataGridView2.Rows(0).Cells("colKaina")
        f.DataGridView2.BeginEdit(True)
        ' The price goes into the editing control and the cell is marked dirty, so the value is
        ' committed when CurrentCell moves away.
        f.DataGridView2.EditingControl.Text = "45"
        f.DataGridView2.NotifyCurrentCellDirty(True)
        f.DataGridView2.CurrentCell = f.DataGridView2.Rows(f.DataGridView2.NewRowIndex).Cells(0)
        f.DataGridView2.CurrentCell = f.DataGridView2.Rows(0).Cells(0)
        f.uzkrautiSumas()
        ' 45 × 3 = 135,00.
        Assert.Equal("135,00", f.txtSuma.Text)
        f.btnIrasytiFaktura.PerformClick()
        Assert.Equal(13500L, Global.Inviare.Faktura.gautiFakturaPagalID("2")(8))
        ' One detail line: the visit to the row for new entries added none.
        Assert.Equal(1, New Global.Inviare.Faktura().gautiFakturosDetalizacijaPagalID("2").Tables(0).Rows.Count)
        ' The next invoice loaded in the same window keeps all its lines.
        f.uzkrautiTabRedagavimui("1")
        f.uzkrautiSumas()
        Assert.Equal("300,00", f.txtSuma.Text)
        f.btnIrasytiFaktura.PerformClick()
        ' Invoice 1 still has its single line after being saved from the same window.
        Assert.Equal(1, New Global.Inviare.Faktura().gautiFakturosDetalizacijaPagalID("1").Tables(0).Rows.Count)
        ' The next new invoice in the same window starts with no lines.
        f.kurtiNaujaFaktura()
        ' Rows.Count includes the row for new entries, so 1 means no invoice lines.
        Assert.Equal(1, f.DataGridView2.Rows.Count)
    End Sub

    <Fact>
    Sub J14_TrynimasArchyvavimasIrApmokejimas()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        SukurtiSerija("AA", 4)
        SukurtiPirkeja("UAB Kitas", "999").Dispose()
        For i = 1 To 3
            NaujaFaktura("AA", {"Stalas", "100", "1"}).btnIrasytiFaktura.PerformClick()
        Next
        Dim faktura As New Global.Inviare.Faktura
        Assert.True(faktura.archyvuoti("2"))
        ' Field 28 marks archiving: 1 for invoice 2, 0 for invoice 3, which was left alone.
        Assert.Equal(1L, Global.Inviare.Faktura.gautiFakturaPagalID("2")(28))
        Assert.Equal(0L, Global.Inviare.Faktura.gautiFakturaPagalID("3")(28))
        Assert.True(faktura.pazymetiKaipApmoketaPagalSerijaIrNumeri("AA", "0003", True))
        ' Field 6 holds the paid mark, read back as 1.
        Assert.Equal("1", Global.Inviare.Faktura.gautiFakturaPagalID("3")(6).ToString)
        Assert.True(faktura.trintiPagalID("1"))
        ' A deleted invoice reads back with Nothing in its first field.
        Assert.Null(Global.Inviare.Faktura.gautiFakturaPagalID("1")(0))
        Assert.True(faktura.trintiPagalSerijaIrNumeri("AA", "0002"))
        Assert.Null(Global.Inviare.Faktura.gautiFakturaPagalID("2")(0))
        ' Deleting by series and number also removes the invoice's detail lines.
        Assert.Equal(0, faktura.gautiFakturosDetalizacijaPagalID("2").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Sub J13_SpausdinamosBankoSaskaitosKaipPazymeta()
        NaujaDb()
        Using n As New NaujaImone
            n.Show()
            n.txtPavadinimas.Text = "UAB Du bankai"
            n.txtKodas.Text = "300000003"
            ' The columns are main account, print, then bank name, account, code and SWIFT, as the
            ' printed results below show: Swedbank is marked for printing, SEB is the main
            ' account.
            n.datagridBankai.Rows.Add(False, True, "Swedbank", "LT127300010000000001", "73000", "HABALT22")
            n.datagridBankai.Rows.Add(True, False, "SEB", "LT647044000000000002", "70440", "CBVILT2X")
            n.btnGerai.PerformClick()
        End Using
        AtidarytiImone(EinamaImone.ID)
        SukurtiSerija("AA", 4)
        Dim f As Fakturos = NaujaFaktura("AA", {"Stalas", "100", "1"})
        f.btnIrasytiFaktura.PerformClick()
        Dim pdf As String = ParuostiPdf("AA0001.pdf")
        f.uzkrautiTabPerziurai("1")
        ' By global settings: the accounts marked spausdinti.
        f.CheckSpausdGlobal.Checked = True
        f.btnIrasytiFaktura.PerformClick()
        Dim tekstas As String = PdfTekstas(pdf)
        Assert.Contains("Swedbank", tekstas)
        Assert.DoesNotContain("SEB", tekstas)
        ' Only the main account.
        f.CheckSpausdintiTikPagrindine.Checked = True
        f.btnIrasytiFaktura.PerformClick()
        tekstas = PdfTekstas(pdf)
        Assert.Contains("SEB", tekstas)
        Assert.DoesNotContain("Swedbank", tekstas)
        ' A selection of both.
        Spausti(f.BtnPasirinktiGavejoBankus)
        For Each eilute As DataGridViewRow In f.datagridBankuPasirinkimas.Rows
            ' Marks every account for printing, skipping the placeholder row for new entries.
            If Not eilute.IsNewRow Then eilute.Cells("colSpausdinti").Value = 1
        Next
        Spausti(f.BtnPasirinktiBankus)
        ' Confirming the selection switches the form to CheckPasirinktiBankai.
        Assert.True(f.CheckPasirinktiBankai.Checked)
        f.btnIrasytiFaktura.PerformClick()
        tekstas = PdfTekstas(pdf)
        Assert.Contains("SEB", tekstas)
        Assert.Contains("Swedbank", tekstas)
        ' Back to global settings: the earlier selection is no longer in force.
        f.CheckSpausdGlobal.Checked = True
        f.btnIrasytiFaktura.PerformClick()
        Assert.DoesNotContain("SEB", PdfTekstas(pdf))
    End Sub

    <Fact>
    Sub J13_KreditineIsankstineIrAtvirkstinisPvm()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001"))
        Global.Inviare.My.Settings.atvirkstinioPVMPastaba = "Atvirkštinis PVM apmokestinimas"
        SukurtiSerija("AA", 4)
        Dim f As Fakturos = NaujaFaktura("AA", {"Stalas", "100", "1"})
        f.checkKreditine.Checked = True
        f.CmbPvmPasirinkimas.SelectedIndex = 3
        ' Choosing index 3 of CmbPvmPasirinkimas ticks checkAtvirkstinisPVM by itself.
        Assert.True(f.checkAtvirkstinisPVM.Checked)
        f.btnIrasytiFaktura.PerformClick()
        f = NaujaFaktura("AA", {"Stalas", "100", "1"})
        ' The credit mark is not carried over to the next new invoice.
        Assert.False(f.checkKreditine.Checked)
        f.checkIsankstine.Checked = True
        f.btnIrasytiFaktura.PerformClick()
        Dim kreditine As String = ParuostiPdf("AA0001.pdf"), isankstine As String = ParuostiPdf("AA0002.pdf")
        f.uzkrautiTabPerziurai("1")
        f.btnIrasytiFaktura.PerformClick()
        f.uzkrautiTabPerziurai("2")
        f.btnIrasytiFaktura.PerformClick()
        Dim tekstas As String = PdfTekstas(kreditine)
        Assert.Contains("KREDITINĖ PVM SĄSKAITA FAKTŪRA", tekstas)
        Assert.Contains("Minus", tekstas)
        ' The credit invoice's PDF carries the reverse-VAT note set at the start in
        ' atvirkstinioPVMPastaba.
        Assert.Contains("Atvirkštinis PVM apmokestinimas", tekstas)
        Assert.Contains(Global.Inviare.My.Settings.isankstinesSaskPav, PdfTekstas(isankstine))
    End Sub

    <Fact>
    Sub J11_Tikslumu3IssaugotosSumosKaipFormoje()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001"))
        SukurtiSerija("AA", 4)
        ' Per line, in percent: 26,176 × 4,016 = 105,123, less 15 % = 89,355; net 89,36, VAT 21 % 18,77.
        Dim f As Fakturos = NaujaFaktura("AA")
        f.cmbTikslumas.Text = "3"
        f.CmbPvmPasirinkimas.SelectedIndex = 1
        f.cmbNuolaida.SelectedIndex = 1
        f.checkProcentineNuolaida.Checked = True
        f.DataGridView2.Rows.Add("Kėdė", "vnt.", "26,176", "4,016", Nothing, "15")
        Kviesti(f, "paskaiciuotiDataGridSumas", New Object() {Nothing})
        f.uzkrautiSumas()
        ' VAT is taken from the net already rounded to cents: 89,36 × 0,21 = 18,7656 gives 18,77,
        ' where 89,355 × 0,21 = 18,76455 would give 18,76; 89,36 + 18,77 = 108,13.
        Assert.Equal({"89,36", "18,77", "108,13"}, {f.txtSuma.Text, f.txtPVMSuma.Text, f.txtVisoSuma.Text})
        f.btnIrasytiFaktura.PerformClick()
        Dim faktura As Object() = Global.Inviare.Faktura.gautiFakturaPagalID("1")
        ' Stored scaled by 1000 for precision 3.
        Assert.Equal({89360L, 18770L, 108130L}, {faktura(8), faktura(9), faktura(10)})
        Dim pdf As String = ParuostiPdf("AA0001.pdf")
        f.uzkrautiTabPerziurai("1")
        f.btnIrasytiFaktura.PerformClick()
        Dim tekstas As String = PdfTekstas(pdf)
        Assert.Contains("18,77 EUR", tekstas)
        Assert.Contains("108,13 EUR", tekstas)
        ' For the whole invoice, in percent: 10,10 less 15 % (1,52) = 8,58, VAT 1,80.
        f = NaujaFaktura("AA", {"Stalas", "10,10", "1"})
        f.cmbTikslumas.Text = "3"
        f.CmbPvmPasirinkimas.SelectedIndex = 1
        f.cmbNuolaida.SelectedIndex = 2
        f.checkProcentineNuolaida.Checked = True
        f.txtNuolaidosDydis.Text = "15"
        f.uzkrautiSumas()
        ' 8,58 × 0,21 = 1,8018, so VAT 1,80 and total 8,58 + 1,80 = 10,38.
        Assert.Equal({"8,58", "1,80", "10,38"}, {f.txtSuma.Text, f.txtPVMSuma.Text, f.txtVisoSuma.Text})
        f.btnIrasytiFaktura.PerformClick()
        faktura = Global.Inviare.Faktura.gautiFakturaPagalID("2")
        Assert.Equal({8580L, 1800L, 10380L}, {faktura(8), faktura(9), faktura(10)})
    End Sub

    <Fact>
    Sub J13_Tikslumo3PdfEilutesPoFakturosTikslumu2()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        SukurtiSerija("AA", 4)
        Dim f As Fakturos = NaujaFaktura("AA")
        f.cmbTikslumas.Text = "3"
        ' 1,235 × 12,423 = 15,342405, kept to three places as 15,342.
        f.DataGridView2.Rows.Add("Kėdė", "vnt.", "1,235", "12,423")
        Kviesti(f, "paskaiciuotiDataGridSumas", New Object() {Nothing})
        f.btnIrasytiFaktura.PerformClick()
        ' A second invoice at the default precision is saved before the first is printed.
        NaujaFaktura("AA", {"Stalas", "100", "1"}).btnIrasytiFaktura.PerformClick()
        Dim pdf As String = ParuostiPdf("AA0001.pdf")
        f.uzkrautiTabPerziurai("1")
        f.btnIrasytiFaktura.PerformClick()
        Dim tekstas As String = PdfTekstas(pdf)
        Assert.Contains("1,235 EUR", tekstas)
        Assert.Contains("12,423", tekstas)
        ' The first invoice's PDF keeps its own three decimals, not the precision of the invoice
        ' saved last.
        Assert.Contains("15,342 EUR", tekstas)
    End Sub

    <Fact>
    Sub J11_EiluteBeNuolaidosIssaugoma()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        SukurtiSerija("AA", 4)
        ' Lines typed before "Nuolaida eilutei" is chosen, with the current cell on the grid's row for
        ' new entries, whose cells Mono's grid does not extend by itself; the second line's discount
        ' stays empty.
        Dim f As Fakturos = NaujaFaktura("AA", {"Stalas", "100", "1"}, {"Kėdė", "10", "2"})
        f.DataGridView2.CurrentCell = f.DataGridView2.Rows(f.DataGridView2.NewRowIndex).Cells(0)
        f.cmbNuolaida.SelectedIndex = 1
        ' Switching to per-line discounts leaves the sum at 100 + 10 × 2 = 120,00.
        Assert.Equal("120,00", f.txtSuma.Text)
        f.DataGridView2.Rows(0).Cells("colNuolaida").Value = "5"
        Kviesti(f, "paskaiciuotiDataGridSumas", New Object() {Nothing})
        f.btnIrasytiFaktura.PerformClick()
        ' 100 less 5 is 95, plus 20 for the line without a discount: 115,00, stored as 11500.
        Assert.Equal(11500L, Global.Inviare.Faktura.gautiFakturaPagalID("1")(8))
    End Sub

End Class
