''' <summary>
''' Checks the main window Pagrindine and the invoice list of Fakturos after NaujaDb, with invoices
''' saved through NaujaFaktura. The first test follows the newest and unpaid invoice grids through
''' AtnaujintiToolStripMenuItem and makes a PDF from an unpaid row. The second toggles the list's
''' filter boxes and search, reading the count and net sum shown in lblVisoFakturu and
''' lblVisoSumabePvm.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Counts rows other than the placeholder row for new entries.
    ''' </summary>
    Private Shared Function Eilutes(lentele As DataGridView) As Integer
        Return lentele.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Sub J7_J8_NaujausiosIrNeapmoketosFakturos()
        NaujaDb()
        Dim id As String = SukurtiImone("MB Be PVM", "300000002", "")
        SukurtiSerija("AA", 4)
        Dim langas As Pagrindine = AtidarytiImone(id)
        ' The seller was made with an empty VAT code, and the VAT settings menu item is then
        ' hidden.
        Assert.False(langas.PVMNustatymaiToolStripMenuItem.Available)
        NaujaFaktura("AA", {"Stalas", "100", "1"}).btnIrasytiFaktura.PerformClick()
        NaujaFaktura("AA", {"Kėdė", "20", "2"}).btnIrasytiFaktura.PerformClick()
        langas.AtnaujintiToolStripMenuItem.PerformClick()
        Assert.Equal(2, Eilutes(langas.naujausiosFakturosDataGrid))
        Assert.Equal(2, Eilutes(langas.neapmoketosFakturosDataGrid))
        Call New Global.Inviare.Faktura().pazymetiKaipApmoketaPagalSerijaIrNumeri("AA", "0001", True)
        langas.AtnaujintiToolStripMenuItem.PerformClick()
        ' Marking 0001 paid leaves only 0002 in the unpaid grid, the row the PDF is made from.
        Assert.Equal(1, Eilutes(langas.neapmoketosFakturosDataGrid))
        ' Generuoti PDF of the selected unpaid invoice.
        Dim pdf As String = ParuostiPdf("AA0002.pdf")
        langas.neapmoketosFakturosDataGrid.Rows(0).Selected = True
        langas.ToolStripButton2.PerformClick()
        ' 40,00 is the 20 × 2 of invoice 0002.
        Assert.Contains("40,00", PdfTekstas(pdf))
    End Sub

    <Fact>
    Sub J9_SarasoFiltraiIrPaieska()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        SukurtiSerija("AA", 4)
        NaujaFaktura("AA", {"Stalas", "100", "1"}).btnIrasytiFaktura.PerformClick()
        Dim f As Fakturos = NaujaFaktura("AA", {"Kėdė", "20", "2"})
        f.checkIsankstine.Checked = True
        f.btnIrasytiFaktura.PerformClick()
        NaujaFaktura("AA", {"Spinta", "300", "1"}).btnIrasytiFaktura.PerformClick()
        Call New Global.Inviare.Faktura().archyvuoti("3")
        f.CheckRodytiTikIsankstines.Checked = True
        ' The invoices are 100 (plain), 40 (advance, 20 × 2) and 300 (archived); only the advance
        ' one passes.
        Assert.Equal("1", f.lblVisoFakturu.Text)
        f.CheckRodytiTikIsankstines.Checked = False
        f.checkRodytiIsankstines.Checked = False
        Assert.Equal("2", f.lblVisoFakturu.Text)
        ' Without the advance invoice: 100 + 300 = 400.
        Assert.Equal(400D, CDec(f.lblVisoSumabePvm.Text))
        f.CheckRodytiTikArchyvuotas.Checked = True
        Assert.Equal("1", f.lblVisoFakturu.Text)
        f.CheckRodytiTikArchyvuotas.Checked = False
        f.CheckRodytiArchyvuotas.Checked = False
        ' With archived and advance invoices both hidden, only the first invoice is left.
        Assert.Equal("1", f.lblVisoFakturu.Text)
        f.DateFakturosNuo.Value = Date.Today.AddDays(1)
        f.DateFakturosIki.Value = Date.Today.AddDays(2)
        f.CheckRodytiLaikotarpyje.Checked = True
        ' A period starting tomorrow holds none of them.
        Assert.Equal("0", f.lblVisoFakturu.Text)
        f.CheckRodytiLaikotarpyje.Checked = False
        f.CheckRodytiArchyvuotas.Checked = True
        f.checkRodytiIsankstines.Checked = True
        ' Only paid, then only unpaid, with invoice 1 paid; the list keeps its columns' layout.
        Call New Global.Inviare.Faktura().pazymetiKaipApmoketaPagalSerijaIrNumeri("AA", "0001", True)
        f.checkRodytiTikApmoketas.Checked = True
        Assert.Equal("1", f.lblVisoFakturu.Text)
        Assert.Equal(100D, CDec(f.lblVisoSumabePvm.Text))
        Assert.Equal("Serija", f.DataGridView1.Columns(0).HeaderText)
        f.checkRodytiTikNeapmoketas.Checked = True
        Assert.False(f.checkRodytiTikApmoketas.Checked)
        Assert.Equal("2", f.lblVisoFakturu.Text)
        ' Ticking only unpaid unticks only paid; the unpaid invoices are 40 + 300 = 340.
        Assert.Equal(340D, CDec(f.lblVisoSumabePvm.Text))
        f.checkRodytiTikNeapmoketas.Checked = False
        ' Typed in the box: the search runs as each key is released, with that key's character.
        f.txtFakturosPaieska.Text = "Pirkėjas"
        Kviesti(f.txtFakturosPaieska, "OnKeyUp", New KeyEventArgs(Keys.S))
        Assert.Equal("3", f.lblVisoFakturu.Text)
        ' All three match: 100 + 40 + 300 = 440.
        Assert.Equal(440D, CDec(f.lblVisoSumabePvm.Text))
        Assert.Equal(3, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        f.txtFakturosPaieska.Text = "Nėra tokio"
        Kviesti(f.txtFakturosPaieska, "OnKeyUp", New KeyEventArgs(Keys.O))
        Assert.Equal("0", f.lblVisoFakturu.Text)
        Assert.Equal(0D, CDec(f.lblVisoSumabePvm.Text))
    End Sub

End Class
