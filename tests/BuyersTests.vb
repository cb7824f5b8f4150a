''' <summary>
''' Drives the buyers window Gavejai through its buttons, search box and grid, each test after
''' NaujaDb with one seller company opened. The tests add, find, edit and delete buyers, check which
''' name and code combinations validuojam accepts, and follow a buyer's bank account into the PDF of
''' an invoice filled from that buyer.
''' </summary>
Public Class BuyersTests

    ''' <summary>
    ''' Counts filled rows, leaving out the grid's placeholder row for new entries, which Rows.Count
    ''' would include.
    ''' </summary>
    Private Shared Function Eilutes(g As Gavejai) As Integer
        Return g.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Sub J15_PirkejaiPridedamiIeskomiRedaguojamiIrTrinami()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        Using g As Gavejai = SukurtiPirkeja("UAB Alfa", "111")
            g.btnNaujasGavejas.PerformClick()
            g.txtGPavadinimas.Text = "UAB Beta"
            g.txtGKodas.Text = "222"
            g.btnIrasytiGaveja.PerformClick()
            ' Two rows: UAB Alfa from SukurtiPirkeja and UAB Beta just saved.
            Assert.Equal(2, Eilutes(g))
            g.TxtPaieska.Text = "Bet"
            Kviesti(g, "TxtPaieska_KeyDown", g.TxtPaieska, New KeyEventArgs(Keys.Enter))
            ' Only UAB Beta contains "Bet", so one row is left, and its code 222 shows which buyer
            ' the edit opens.
            Assert.Equal(1, Eilutes(g))
            g.DataGridView1.Rows(0).Selected = True
            g.btnRedaguoti.PerformClick()
            Assert.Equal("222", g.txtGKodas.Text)
            g.txtGAdresas.Text = "Naujoji g. 2, Vilnius"
            g.btnIrasytiGaveja.PerformClick()
            Assert.Equal("Naujoji g. 2, Vilnius", New Gavejas().gautiGavejaPagalID(g.txtGID.Text)(4))
            ' Row 1 is UAB Beta here: once it is deleted only UAB Alfa is left.
            g.DataGridView1.Rows(1).Selected = True
            g.btnIstrinti.PerformClick()
            Assert.Equal(1, Eilutes(g))
            Assert.Equal("UAB Alfa", g.DataGridView1.Rows(0).Cells(1).Value)
        End Using
    End Sub

    <Fact>
    Sub J15_ImoneBePavadinimoArKodoAtmetama()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        Using g As New Gavejai
            g.Show()
            g.btnNaujasGavejas.PerformClick()
            g.txtGKodas.Text = "111"
            ' A code without a name fails, a name without a code fails, and an empty code passes
            ' once checkArFizinis is ticked.
            Assert.False(Kviesti(g, "validuojam"))
            g.txtGPavadinimas.Text = "UAB Alfa"
            g.txtGKodas.Text = ""
            Assert.False(Kviesti(g, "validuojam"))
            g.checkArFizinis.Checked = True
            Assert.True(Kviesti(g, "validuojam"))
        End Using
    End Sub

    <Fact>
    Sub J15_PirkejoBankoSaskaitaIssaugomaIrSpausdinamaJoFakturoje()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        SukurtiSerija("AA", 4)
        SukurtiPirkeja("UAB Alfa", "111", "LT014010000000000111").Dispose()
        Dim g As Gavejai = SukurtiPirkeja("UAB Beta", "222", "LT024010000000000222")
        g.btnRedaguoti.PerformClick()
        Assert.Equal("LT024010000000000222", g.datagridBankai.Rows(0).Cells("colSaskaita").Value)
        Dim betosID As String = g.txtGID.Text
        g.txtGAdresas.Text = "Naujoji g. 2, Vilnius"
        g.btnIrasytiGaveja.PerformClick()
        ' An invoice to the edited buyer prints its own account, not the other buyer's.
        Global.Inviare.My.MyProject.Forms.Pagrindine.Atidaryti_N_Fakturos_Langa()
        Dim f As Fakturos = Global.Inviare.My.MyProject.Forms.Fakturos
        f.cmbFakturosSerija.SelectedItem = "AA"
        f.checkAutoNr.Checked = True
        ' Row 1 is UAB Beta, so the invoice is filled from the buyer just edited.
        g.DataGridView1.Rows(1).Selected = True
        g.btnUzpildytiPagalGaveja.PerformClick()
        f.DataGridView2.Rows.Add("Stalas", "vnt.", "100", "1")
        Kviesti(f, "paskaiciuotiDataGridSumas", New Object() {Nothing})
        f.btnIrasytiFaktura.PerformClick()
        Dim pdf As String = ParuostiPdf("AA0001.pdf")
        ' With the saved invoice loaded for viewing, the same button produces the PDF read below.
        f.uzkrautiTabPerziurai("1")
        f.btnIrasytiFaktura.PerformClick()
        Dim tekstas As String = PdfTekstas(pdf)
        Assert.Contains("UAB Beta", tekstas)
        Assert.Contains("LT024010000000000222", tekstas)
        Assert.DoesNotContain("LT014010000000000111", tekstas)
        ' A buyer with accounts can still be deleted.
        Assert.True(New Gavejas().trintiPagalID(betosID))
        Assert.Null(New Gavejas().gautiGavejaPagalID(betosID)(0))
    End Sub

End Class
