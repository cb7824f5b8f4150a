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

End Class
