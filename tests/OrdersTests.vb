Imports System.Diagnostics
Imports System.IO

Public Class OrdersTests

    Private Shared Function PaleistiParduotuve() As Process
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim prievadas As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim serveris As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "ShopServer", "bin", "Debug", "net48", "ShopServer.exe"))
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & serveris & """ 127.0.0.1 " & prievadas & " ck_test cs_test") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine()
        Global.Inviare.My.Settings.restAPIUrl = "http://127.0.0.1:" & prievadas & "/wp-json/wc/v3/"
        Global.Inviare.My.Settings.vartotojoRaktas = "ck_test"
        Global.Inviare.My.Settings.vartotojoSlapt = "cs_test"
        Return p
    End Function

    <Fact>
    Sub J22_J23_J24_UzsakymaiIkeliamiPerziurimiIrVirstaFaktura()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Parduotuvė", "300000001", ""))
        Using serveris As Process = PaleistiParduotuve(), u As New Uzsakymai
            Try
                u.Show()
                u.ListBoxUzsakymuSkaicius.SelectedIndex = 0
                u.BtnUzkrautiUzsakymus.PerformClick()
                Dim laikas As Stopwatch = Stopwatch.StartNew()
                While u.DataGridViewUzsakymai.Rows.Count < 3 AndAlso laikas.ElapsedMilliseconds < 20000
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                Assert.Equal(3, u.DataGridViewUzsakymai.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                Assert.Equal("Sustabdytas", u.DataGridViewUzsakymai.Rows(0).Cells("colStatusas").Value)
                u.DataGridViewUzsakymai.Rows(1).Selected = True
                u.BtnPerziureti.PerformClick()
                Assert.Equal("Tomas Kazlauskas", u.TxtUzsakovas.Text)
                Assert.Equal(48.8D, CDec(u.TxtTarpineSuma.Text))
                u.ToolStripGeneruotiVienaEil.PerformClick()
                Dim f As Fakturos = Global.Inviare.My.MyProject.Forms.Fakturos
                Assert.Equal("UAB Daržovių ūkis", f.txtGPavadinimas.Text)
                Assert.Equal(2, f.DataGridView2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                Assert.Equal("53,79", f.txtSuma.Text)
            Finally
                serveris.Kill()
            End Try
        End Using
    End Sub

End Class
