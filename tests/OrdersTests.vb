Imports System.Diagnostics
Imports System.IO

Public Class OrdersTests

    ''' <summary>
    ''' Starts the ShopServer executable on a free loopback port and points the program's REST
    ''' settings at it. The caller owns the returned process and must kill it, which each test does
    ''' in its Finally block.
    ''' </summary>
    Private Shared Function PaleistiParduotuve() As Process
        ' Port 0 lets the system pick a free port. The listener is stopped at once so the server
        ' process can bind the same port number.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim prievadas As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        ' The executable is found by going four folders up from the test output folder. Under a
        ' different build layout, Process.Start fails here.
        Dim serveris As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "ShopServer", "bin", "Debug", "net48", "ShopServer.exe"))
        ' Address, port and both keys are passed on the command line. Standard output is
        ' redirected so the next line can read from it.
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & serveris & """ 127.0.0.1 " & prievadas & " ck_test cs_test") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the server writes its first line of output, so no request is sent before
        ' that.
        p.StandardOutput.ReadLine()
        ' The base URL ends in the REST path with a trailing slash. The same key and secret given
        ' to the server are stored, so the program's requests are accepted. The wrong-key test
        ' below shows a 401 otherwise.
        Global.Inviare.My.Settings.restAPIUrl = "http://127.0.0.1:" & prievadas & "/wp-json/wc/v3/"
        Global.Inviare.My.Settings.vartotojoRaktas = "ck_test"
        Global.Inviare.My.Settings.vartotojoSlapt = "cs_test"
        Return p
    End Function

    <Fact>
    Sub J22_J23_J24_UzsakymaiIkeliamiPerziurimiIrVirstaFaktura()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Parduotuvė", "300000001", ""))
        ' Series AA, with four-digit numbers, is needed by the invoice save at the end of the
        ' test.
        SukurtiSerija("AA", 4)
        Using serveris As Process = PaleistiParduotuve(), u As New Uzsakymai
            Try
                u.Show()
                u.ListBoxUzsakymuSkaicius.SelectedIndex = 0
                u.BtnUzkrautiUzsakymus.PerformClick()
                ' The grid fills after the click returns. The loop pumps window messages with
                ' DoEvents every 20 ms until four rows exist or 20 seconds pass. On timeout the
                ' asserts below fail instead of the test hanging.
                Dim laikas As Stopwatch = Stopwatch.StartNew()
                While u.DataGridViewUzsakymai.Rows.Count < 4 AndAlso laikas.ElapsedMilliseconds < 20000
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                ' The grid's row for new entries, if shown, is left out of the count.
                Assert.Equal(4, u.DataGridViewUzsakymai.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                ' Columns are looked up by name, so renaming colStatusas breaks this and similar
                ' asserts.
                Assert.Equal("Sustabdytas", u.DataGridViewUzsakymai.Rows(0).Cells("colStatusas").Value)
                u.DataGridViewUzsakymai.Rows(1).Selected = True
                ' Previewing the selected row loads that order's buyer and amounts into the text
                ' boxes checked next.
                u.BtnPerziureti.PerformClick()
                Assert.Equal("Tomas Kazlauskas", u.TxtUzsakovas.Text)
                Assert.Equal(48.8D, CDec(u.TxtTarpineSuma.Text))
                ' The invoice opens in the shared default Fakturos instance, which the next line
                ' picks up rather than a new form.
                u.ToolStripGeneruotiVienaEil.PerformClick()
                Dim f As Fakturos = Global.Inviare.My.MyProject.Forms.Fakturos
                Assert.Equal("UAB Daržovių ūkis", f.txtGPavadinimas.Text)
                ' Five VAT choices, the same count StartTests expects from GautiPvmTarifus for a
                ' new company.
                Assert.Equal(5, f.CmbPvmPasirinkimas.Items.Count)
                Assert.Equal(2, f.DataGridView2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                ' The total is compared as text with a comma decimal separator, so it depends on
                ' how the form formats numbers.
                Assert.Equal("53,79", f.txtSuma.Text)
                ' The company has no code, so the save opens the buyers list: added there and filled
                ' in, it is not stored again with the invoice.
                f.cmbFakturosSerija.SelectedItem = "AA"
                f.btnIrasytiFaktura.PerformClick()
                ' The buyers window opened by the save is taken as the last one of its type among
                ' the open forms.
                Dim g As Gavejai = Application.OpenForms.OfType(Of Gavejai).Last()
                g.btnNaujasGavejas.PerformClick()
                g.txtGPavadinimas.Text = f.txtGPavadinimas.Text
                g.txtGKodas.Text = "300000009"
                g.txtGAdresas.Text = f.txtGAdresas.Text
                g.btnIrasytiGaveja.PerformClick()
                g.DataGridView1.Rows(0).Selected = True
                ' Filling from the selected buyer copies its data, now with a code, back into the
                ' invoice window, so the second press of the save button can store it.
                g.btnUzpildytiPagalGaveja.PerformClick()
                f.btnIrasytiFaktura.PerformClick()
                ' Index 3 of the stored invoice with ID 1 holds its buyer's ID, the same field the
                ' last test passes to gautiGavejaPagalID.
                Assert.Equal("1", Global.Inviare.Faktura.gautiFakturaPagalID("1")(3).ToString)
            Finally
                ' Killing in Finally keeps a failed assertion from leaving the server running.
                ' Using then disposes the process object.
                serveris.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub J21_J25_LangasAtsidaroIrEtiketesSpausdinamos()
        NaujaDb()
        Dim langas As Pagrindine = AtidarytiImone(SukurtiImone("UAB Parduotuvė", "300000001", ""))
        Using serveris As Process = PaleistiParduotuve()
            Try
                ' The menu item opens the default Uzsakymai instance, unlike the other tests,
                ' which make their own.
                langas.SąrašasToolStripMenuItem2.PerformClick()
                Dim u As Uzsakymai = Global.Inviare.My.MyProject.Forms.Uzsakymai
                Assert.True(u.Visible)
                u.BtnUzkrautiUzsakymus.PerformClick()
                Dim laikas As Stopwatch = Stopwatch.StartNew()
                ' Only two rows are awaited, since only row 1 is used below.
                While u.DataGridViewUzsakymai.Rows.Count < 2 AndAlso laikas.ElapsedMilliseconds < 20000
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                u.DataGridViewUzsakymai.Rows(1).Selected = True
                u.BtnPerziureti.PerformClick()
                ' The label PDF is created empty with the execute bit before printing, so the
                ' program can write over it and open it.
                Dim pdf As String = ParuostiPdf("etikete.pdf")
                ' Spausti first selects any tab pages holding the button, as a user would have to.
                Spausti(u.BtnSpausdintiEtiketes)
                ' The written PDF's text is read back with pdftotext so product names on the
                ' labels can be checked.
                Dim tekstas As String = PdfTekstas(pdf)
                Assert.Contains("Agurkų", tekstas)
                Assert.Contains("Paprikų", tekstas)
                Assert.Contains("Trąšos,", tekstas)
                Assert.DoesNotContain("Dwarf", tekstas)
                u.Close()
            Finally
                serveris.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub J24_PilnaDetalizacijaSuRastuPirkeju()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Parduotuvė", "300000001", ""))
        ' The buyer is stored first and its window disposed, so the invoice finds her by name and
        ' leaves the box for storing the buyer unchecked.
        SukurtiPirkeja("Rūta Petraitienė", "48001010000").Dispose()
        Using serveris As Process = PaleistiParduotuve(), u As New Uzsakymai
            Try
                u.Show()
                u.ListBoxUzsakymuSkaicius.SelectedIndex = 0
                u.BtnUzkrautiUzsakymus.PerformClick()
                Dim laikas As Stopwatch = Stopwatch.StartNew()
                While u.DataGridViewUzsakymai.Rows.Count < 4 AndAlso laikas.ElapsedMilliseconds < 20000
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                u.DataGridViewUzsakymai.Rows(2).Selected = True
                u.BtnPerziureti.PerformClick()
                ' This toolbar item gives three rows for this order, the last being the shipping
                ' method Paštomatas.
                u.ToolStripGeneruotiVisasEil.PerformClick()
                Dim f As Fakturos = Global.Inviare.My.MyProject.Forms.Fakturos
                Assert.Equal("Rūta Petraitienė", f.txtGPavadinimas.Text)
                Assert.False(f.CheckIssaugotiPirkejaIDb.Checked)
                Assert.Equal(3, f.DataGridView2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                Assert.Equal("Paštomatas", f.DataGridView2.Rows(2).Cells("colPavadinimas").Value)
                Assert.Equal("18,59", f.txtSuma.Text)
                ' An order with no shipping line, a virtual product: previewed and invoiced with no
                ' shipping row.
                Kviesti(u, "UzkrautiUzsakyma", "1040")
                Assert.Equal("Ona Onaitė", u.TxtUzsakovas.Text)
                Assert.Equal("", u.TxtPristatymoBudas.Text)
                u.ToolStripGeneruotiVisasEil.PerformClick()
                ' The same invoice window is reused. It now holds one row, so the three earlier
                ' rows are not kept.
                Assert.Equal(1, f.DataGridView2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                Assert.Equal("12,00", f.txtSuma.Text)
            Finally
                serveris.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub J22_NeteisingiRaktaiIrPerPage()
        NaujaDb()
        Using serveris As Process = PaleistiParduotuve()
            Try
                Dim parametrai As New Dictionary(Of String, String) From {{"per_page", "2"}}
                ' The library is used directly, without the forms, against the URL that
                ' PaleistiParduotuve stored.
                Dim wc As New WooCommerceNET.WooCommerce.v3.WCObject(New WooCommerceNET.RestAPI(Global.Inviare.My.Settings.restAPIUrl, "ck_test", "cs_test", True))
                Dim uzsakymai = wc.Order.GetAll(parametrai).Result
                ' With per_page 2, only the two highest IDs come back, 1043 first and 1042 second.
                Assert.Equal({1043L, 1042L}, uzsakymai.Select(Function(o) o.id).ToArray())
                Assert.Equal(4.99D, uzsakymai(1).shipping_total)
                Dim blogi As New WooCommerceNET.WooCommerce.v3.WCObject(New WooCommerceNET.RestAPI(Global.Inviare.My.Settings.restAPIUrl, "ck_test", "blogas", True))
                ' .Result blocks on the task, so the failure arrives wrapped in an
                ' AggregateException. ThrowsAny accepts any type, and GetBaseException reaches the
                ' inner error whose message holds the 401 status.
                Dim klaida As Exception = Assert.ThrowsAny(Of Exception)(Function() blogi.Order.GetAll(parametrai).Result)
                Assert.Contains("401", klaida.GetBaseException().Message)
            Finally
                serveris.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub J24_NaujasPirkejasFizinisAsmuoIssaugomas()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Parduotuvė", "300000001", ""))
        SukurtiSerija("AA", 4)
        ' The invoice window is left on a viewed invoice; the order's invoice starts a new one.
        NaujaFaktura("AA", {"Stalas", "100", "1"}).btnIrasytiFaktura.PerformClick()
        ' ID 1 is the invoice just saved. Loading it for viewing puts the window into the state
        ' described above.
        Global.Inviare.My.MyProject.Forms.Fakturos.uzkrautiTabPerziurai("1")
        Using serveris As Process = PaleistiParduotuve(), u As New Uzsakymai
            Try
                u.Show()
                u.ListBoxUzsakymuSkaicius.SelectedIndex = 0
                u.BtnUzkrautiUzsakymus.PerformClick()
                Dim laikas As Stopwatch = Stopwatch.StartNew()
                While u.DataGridViewUzsakymai.Rows.Count < 4 AndAlso laikas.ElapsedMilliseconds < 20000
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                u.DataGridViewUzsakymai.Rows(0).Selected = True
                u.BtnPerziureti.PerformClick()
                u.ToolStripGeneruotiVisasEil.PerformClick()
                Dim f As Fakturos = Global.Inviare.My.MyProject.Forms.Fakturos
                ' The save button's caption shows the window is back in new-invoice mode rather
                ' than on invoice 1.
                Assert.Equal("Įrašyti", f.btnIrasytiFaktura.Text)
                f.cmbFakturosSerija.SelectedItem = "AA"
                ' This buyer is not in the database yet, so the box for storing the buyer starts
                ' checked and the save stores the buyer with the invoice.
                Assert.True(f.CheckIssaugotiPirkejaIDb.Checked)
                f.btnIrasytiFaktura.PerformClick()
            Finally
                serveris.Kill()
            End Try
        End Using
        ' The order's invoice is the second one saved, after the one made at the start, so it has
        ' ID 2.
        Dim faktura As Object() = Global.Inviare.Faktura.gautiFakturaPagalID("2")
        Assert.Equal(749L, faktura(8))
        ' Index 3 of the invoice gives the buyer's ID for this lookup.
        Dim pirkejas As Object() = New Gavejas().gautiGavejaPagalID(faktura(3).ToString)
        Assert.Equal("Jonas Jonaitis", pirkejas(1))
        Assert.Equal("1", pirkejas(7).ToString)
    End Sub

End Class
