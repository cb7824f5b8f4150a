''' <summary>
''' Checks invoice number series through the Serijos window. Each test starts a new database and an
''' opened company, adds series with SukurtiSerija, then reads them back through Faktura and Serija
''' to confirm what the save stored. One test sets the credit-only flag on a saved row and checks
''' that the grid and the database agree. Another confirms that empty rows are not saved as series.
''' </summary>
Public Class SeriesTests

    <Fact>
    Sub J16_SerijosIssaugomosIrRodomos()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Serijos", "300000001", ""))
        SukurtiSerija("AA", 4)
        SukurtiSerija("BB", 3)
        Assert.Contains("AA", New Faktura().gautiSerijuSarasa())
        Assert.Contains("BB", New Faktura().gautiSerijuSarasa())
        Assert.Equal(3, Serija.GautiNumerioIlgiPagalSerija("BB"))
    End Sub

    <Fact>
    Sub J16_SerijaTikKreditinemsIssaugomaIrSkaitoma()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Serijos", "300000001", ""))
        SukurtiSerija("KR", 4)
        Using f As New Serijos
            f.Show()
            f.DataGridView1.Rows(0).Cells("colNaudotiTikKreditinems").Value = True
            f.btnIssaugotiSerijas.PerformClick()
            ' Reloaded from the database after the save.
            Assert.True(CBool(f.DataGridView1.Rows(0).Cells("colNaudotiTikKreditinems").Value))
        End Using
        ' Index 2 of the series attributes holds the flag, read back as the Long 1.
        Assert.Equal(1L, Faktura.GautiSerijosAtributus("KR")(2))
    End Sub

    <Fact>
    Sub J16_TusciaEiluteNeIssaugomaKaipSerija()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Serijos", "300000001", ""))
        SukurtiSerija("AA", 4)
        Using f As New Serijos
            f.Show()
            ' F2 in the row for new entries, then a click on another row, nothing typed.
            f.DataGridView1.CurrentCell = f.DataGridView1.Rows(f.DataGridView1.NewRowIndex).Cells("colSerija")
            f.DataGridView1.BeginEdit(True)
            f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells("colSerija")
            ' Rows.Add appends a blank row as well, so the save meets both an untouched new row
            ' and an added empty one.
            f.DataGridView1.Rows.Add()
            f.btnIssaugotiSerijas.PerformClick()
        End Using
        Assert.Equal({"AA"}, New Faktura().gautiSerijuSarasa())
    End Sub

End Class
