Public Class InvoiceTests

    <Fact>
    Sub J10_NaujaFakturaIssaugomaSuSumomis()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001"))
        SukurtiSerija("AA", 4)
        Dim f As Fakturos = NaujaFaktura("AA", {"Kėdė", "12,50", "2"}, {"Stalas", "100", "1"})
        f.CmbPvmPasirinkimas.SelectedIndex = 1
        Assert.Equal("125,00", f.txtSuma.Text)
        f.btnIrasytiGaveja.PerformClick()
        Dim faktura As Object() = Global.Inviare.Faktura.gautiFakturaPagalID("1")
        Assert.Equal("0001", faktura(2).ToString)
        Assert.Equal(12500L, faktura(8))
        Assert.Equal(2625L, faktura(9))
    End Sub

    <Fact>
    Sub J13_PerziurimosFakturosPdfTrimisKalbomis()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001"))
        SukurtiSerija("AA", 4)
        Dim f As Fakturos = NaujaFaktura("AA", {"Kėdė", "12,50", "2"}, {"Stalas", "100", "1"})
        f.CmbPvmPasirinkimas.SelectedIndex = 1
        f.btnIrasytiGaveja.PerformClick()
        Dim pdf As String = ParuostiPdf("AA0001.pdf")
        f.uzkrautiTabPerziurai("1")
        f.btnIrasytiGaveja.PerformClick()
        Dim lt As String = PdfTekstas(pdf)
        Assert.Contains("PVM SĄSKAITA FAKTŪRA", lt)
        Assert.Contains("Kėdė", lt)
        Assert.Contains("151,25", lt)
        Assert.Contains("Šimtas penkiasdešimt vienas EUR ir 25 ct.", lt)
        Assert.Contains("LT127300010000000001", lt)
        f.tabcontrolFakturos.SelectTab(0)
        f.DataGridView1.Rows(0).Selected = True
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
        Assert.Equal("lt-LT", Global.Inviare.My.Settings.FKalba)
    End Sub

End Class
