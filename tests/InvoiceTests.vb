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

End Class
