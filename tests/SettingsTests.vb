''' <summary>
''' Drives the settings windows for VAT rates, general settings, company details and other settings
''' as a user would. Each test then reloads stored settings or reads the database to check what was
''' kept. Most tests start with NaujaDb, then create and open a company before acting, since the
''' windows read the current company. Values saved by a window are checked only after
''' My.Settings.Reload, so values held only in memory cannot pass.
''' </summary>
Public Class SettingsTests

    <Fact>
    Sub J17_PvmTarifoPakeitimasIssaugomasIrSkaitomas()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB PVM", "300000001", "LT100000001"))
        ' The ID is read before editing so the later assert shows the rate was changed in place,
        ' not by adding a row.
        Dim id As Integer = Pvm.GautiIdPagalPvmKoda("PVM1")
        Using f As New PvmNustatymai
            f.Show()
            For Each eilute As DataGridViewRow In f.datagridPVM.Rows
                ' Rows are found by their code cell, not by position. The row for new entries
                ' holds Nothing, which fails Equals.
                If "PVM1".Equals(eilute.Cells("colKodas").Value) Then eilute.Cells("colTarifas").Value = 9.5
            Next
            f.btnGerai.PerformClick()
        End Using
        ' Opened again and saved with nothing edited, the rate keeps its fraction.
        Using f As New PvmNustatymai
            f.Show()
            f.btnGerai.PerformClick()
        End Using
        Assert.Equal(id, Pvm.GautiIdPagalPvmKoda("PVM1"))
        Assert.Equal(9.5D, Pvm.GautiPasirinktaTarifa(id))
        ' Rates are stored as integers scaled by 100: 9.5 becomes 950 here, and 12.5 becomes 1250
        ' below.
        Assert.Equal("950", Pvm.GautiPvmTarifus().Single(Function(t) t(1) = "PVM1")(3))
        ' A new code typed into the row for new entries, a cell at a time, and left.
        Using f As New PvmNustatymai
            f.Show()
            Dim nauja As Integer = f.datagridPVM.NewRowIndex
            ' Each cell is edited through its editing control and committed with EndEdit, one at a
            ' time, so the grid's edit events run for the row for new entries. 12.5.ToString uses
            ' the current culture's decimal separator.
            For Each langelis In {({"colKodas", "PVM6"}), ({"colAprasymas", "Lengvatinis"}), ({"colTarifas", 12.5.ToString}), ({"colGaliojaNuo", "2021-01-01"})}
                f.datagridPVM.CurrentCell = f.datagridPVM.Rows(nauja).Cells(langelis(0))
                f.datagridPVM.BeginEdit(True)
                f.datagridPVM.EditingControl.Text = langelis(1)
                f.datagridPVM.EndEdit()
            Next
            f.datagridPVM.Rows(nauja).Cells("colAtvirkstinis").Value = True
            ' Moving the current cell to another row leaves the new row before the save.
            f.datagridPVM.CurrentCell = f.datagridPVM.Rows(0).Cells("colKodas")
            f.btnGerai.PerformClick()
        End Using
        Dim naujoId As Integer = Pvm.GautiIdPagalPvmKoda("PVM6")
        Assert.Equal("1250", Pvm.GautiPvmTarifus().Single(Function(t) t(1) = "PVM6")(3))
        ' The flag set in colAtvirkstinis reads back as 1.
        Assert.Equal(1, Pvm.ArAtvirkstinis(naujoId))
        Assert.Contains("PVM6", New Faktura().gautiPvmSarasa())
        SukurtiSerija("AA", 4)
        Dim faktura As Fakturos = NaujaFaktura("AA", {"Prekė", "80", "2"})
        ' The item text is the code, a dash, then the rate and a percent sign, built with the
        ' current culture's separator.
        faktura.CmbPvmPasirinkimas.SelectedItem = "PVM6 - " & 12.5 & "%"
        faktura.uzkrautiSumas()
        ' Worked: 2 × 80 = 160, and 12.5% of 160 is 20, shown as 20,00.
        Assert.Equal("20,00", faktura.txtPVMSuma.Text)
    End Sub

    <Fact>
    Sub J5_J18_NustatymaiBeImonesNeskaitomamDbFailui()
        Dim aplankas As String = NaujaDb()
        ' As in Login: a company made (Nauja įmonė), none opened, then a file that is no database chosen.
        SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001")
        Dim netinkamas As String = IO.Path.Combine(aplankas, "tekstas.txt")
        IO.File.WriteAllText(netinkamas, "Tai ne duomenų bazė, o paprastas tekstas, kurio SQLite neperskaito.")
        ' Both settings point at a plain text file, so any database read on it fails.
        Global.Inviare.My.Settings.dbPath = netinkamas
        Global.Inviare.My.Settings.connectionString = "URI=file:" & netinkamas & ";foreign keys=True;"
        Using f As New Nustatymai
            f.Show()
            f.txtDuomenuBazesFailas.Text = IO.Path.Combine(aplankas, "Naujas.db")
            Spausti(f.btn_Issaugoti)
        End Using
        ' Reload drops in-memory values, so the asserts see only what the save wrote.
        Global.Inviare.My.Settings.Reload()
        Assert.Equal(IO.Path.Combine(aplankas, "Naujas.db"), Global.Inviare.My.Settings.dbPath)
        ' The saved path is in effect, and the new file has no companies table.
        Assert.False(Sql.arEgzistuojaImoniuLentele())
    End Sub

    <Fact>
    Sub J18_BendriNustatymaiIssilaikoPoPerkrovimo()
        Dim aplankas As String = NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001"))
        Dim logotipas As String = IO.Path.Combine(aplankas, "logo.png")
        ' An 80×40 image is written as a PNG so the logo has a real file to load.
        Using b As New Drawing.Bitmap(80, 40)
            b.Save(logotipas, Drawing.Imaging.ImageFormat.Png)
        End Using
        Using n As New Nustatymai
            n.Show()
            ' Index 1 of the language list is saved as en-US, as checked below.
            n.lst_keistiKalba.SelectedIndex = 1
            n.txtLogotipoKelias.Text = logotipas
            n.checkOriginalusLogo.Enabled = True
            ' A click sets CheckState; Mono raises CheckStateChanged only for that.
            n.checkOriginalusLogo.CheckState = CheckState.Checked
            n.cmbSriftoDydis.Text = "12"
            Spausti(n.btn_Issaugoti)
        End Using
        Global.Inviare.My.Settings.Reload()
        Assert.Equal("en-US", Global.Inviare.My.Settings.FKalba)
        Assert.Equal(12, Global.Inviare.My.Settings.sriftoDydis)
        Assert.Equal(logotipas, Global.Inviare.My.Settings.LogotipoKelias)
        Assert.True(Global.Inviare.My.Settings.originalusLogoDydis)
        ' Only a width above zero is checked, not an exact value.
        Assert.True(Global.Inviare.My.Settings.logoPlotis > 0)
        ' The logo goes into the invoice's PDF.
        SukurtiSerija("AA", 4)
        NaujaFaktura("AA", {"Stalas", "100", "1"}).btnIrasytiFaktura.PerformClick()
        ' AA with a four-digit number gives AA0001 for the first invoice of the series.
        Dim pdf As String = ParuostiPdf("AA0001.pdf")
        Dim f As Fakturos = Global.Inviare.My.MyProject.Forms.Fakturos
        f.uzkrautiTabPerziurai("1")
        f.btnIrasytiFaktura.PerformClick()
        ' The raw PDF is searched for an image object, which proves the logo was embedded.
        Assert.Contains("/Subtype /Image", IO.File.ReadAllText(pdf))
        ' The English heading shows that the language chosen above reached the PDF.
        Assert.Contains("VAT INVOICE", PdfTekstas(pdf))
        Using n As New Nustatymai
            n.Show()
            Spausti(n.btnPasalintiLogotipa)
            Spausti(n.btn_Issaugoti)
        End Using
        Global.Inviare.My.Settings.Reload()
        ' Removing the logo saves an empty path.
        Assert.Equal("", Global.Inviare.My.Settings.LogotipoKelias)
    End Sub

    <Fact>
    Sub J19_ImonesRekvizitaiIrBankuSaskaitos()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", "LT100000001"))
        Using n As New Nustatymai
            n.Show()
            n.txtAdresas.Text = "Naujoji g. 2, Vilnius"
            Dim bankai As DataGridView = n.datagridBankaiN
            bankai.Rows(0).Cells("colSpausdinti").Value = False
            ' A new account typed into the grid's last row, a cell at a time, as a user does.
            bankai.CurrentCell = bankai.Rows(bankai.NewRowIndex).Cells("colBankoPavadinimas")
            bankai.BeginEdit(True)
            bankai.EditingControl.Text = "SEB"
            bankai.EndEdit()
            bankai.CurrentCell = bankai.Rows(1).Cells("colSaskaita")
            bankai.BeginEdit(True)
            bankai.EditingControl.Text = "LT647044000000000002"
            bankai.EndEdit()
            bankai.Rows(1).Cells("colSpausdinti").Value = True
            ' As btnIssaugotiRekvizitus builds it, before it restarts the program.
            Dim imone As New Imone(n.txtPavadinimas.Text.Trim(), n.txtKodas.Text.Trim(), n.txtPvmKodas.Text.Trim(), n.txtAdresas.Text.Trim, n.txtTelefonas.Text.Trim(), n.txtElPastas.Text.Trim(), n.checkArFizinis.Checked, n.txtPasirasantysis.Text.Trim, n.txtPasirasanciojoPareigos.Text.Trim(), n.cmbKaipVadinti.Text, n.datagridBankaiN.Rows, n.lblID.Text(), n.cmbKodas.Text, n.CmbKodasEn.Text)
            ' atnaujinti stores the company and its bank rows, without the restart the button
            ' does.
            Assert.True(imone.atnaujinti())
        End Using
        ' Opening the company again reloads EinamaImone from the database, so the new address and
        ' accounts come from storage.
        Dim langas As Pagrindine = AtidarytiImone(EinamaImone.ID)
        Assert.Equal("Naujoji g. 2, Vilnius", EinamaImone.adresas)
        ' The first account was unmarked for printing and the new one marked, so one row is
        ' expected, with the account number at index 2.
        Dim spausdinami = New Bankas().GautiBankuRekvizitus(EinamaImone.bankuLentele, False, Nothing)
        Assert.Equal("LT647044000000000002", spausdinami.Single()(2))
        Using n As New Nustatymai
            n.Show()
            ' Three rows: the two accounts plus the grid's row for new entries.
            Assert.Equal(3, n.datagridBankaiN.Rows.Count)
        End Using
    End Sub

    <Fact>
    Sub J18_NeskaitytiNustatymaiIssaugomiNepakitę()
        NaujaDb()
        ' As on a new machine: no stored settings, every one at its default.
        For Each failas In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
            ' Only this test host's user.config files are deleted, matched by path text under
            ' local app data.
            If failas.Contains("Inviare.Tests") Then IO.File.Delete(failas)
        Next
        ' After the delete, Reload gives defaults. Save then writes them, and the second Reload
        ' checks they survive a round trip.
        Global.Inviare.My.Settings.Reload()
        Global.Inviare.My.Settings.firstRun = False
        Global.Inviare.My.Settings.Save()
        Global.Inviare.My.Settings.Reload()
        Assert.Equal("lt-LT", Global.Inviare.My.Settings.FKalba)
        Assert.Equal("Išankstinė sąskaita faktūra", Global.Inviare.My.Settings.isankstinesSaskPav)
    End Sub

    <Fact>
    Sub J20_KitiNustatymai()
        NaujaDb()
        AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        Using n As New Nustatymai
            n.Show()
            n.txtIsankstinesSaskPavadinimas.Text = "Avansinė sąskaita"
            n.txtAtvirkstinioPVMPastaba.Text = "Atvirkštinis PVM apmokestinimas"
            ' The URL is only stored here. No server is started in this test.
            n.TxtRestAPIUrl.Text = "http://127.0.0.1:8089/wp-json/wc/v3/"
            n.TxtVartotojoRaktas.Text = "ck_test"
            n.TxtVartotojoSlapt.Text = "cs_test"
            Spausti(n.btnIssaugotiKiti)
        End Using
        Global.Inviare.My.Settings.Reload()
        Assert.Equal("Avansinė sąskaita", Global.Inviare.My.Settings.isankstinesSaskPav)
        Assert.Equal("Atvirkštinis PVM apmokestinimas", Global.Inviare.My.Settings.atvirkstinioPVMPastaba)
        Assert.Equal("ck_test", Global.Inviare.My.Settings.vartotojoRaktas)
    End Sub

    <Fact>
    Sub J26_NeteisingaLicencijaAtmetama()
        ' A license file with a wrong key is written. Registration must be refused both from the
        ' file and when the key is checked directly.
        Dim licencija As String = Application.UserAppDataPath & "\licencija.txt"
        IO.File.WriteAllLines(licencija, {"vardas@example.lt", "neteisingasraktas"})
        Try
            Assert.False(Helper.ArProgramaRegistruota())
            Assert.False(Registracija.TikrintiRakta("vardas@example.lt", "neteisingasraktas"))
        Finally
            ' Deleted in Finally so a failing assert does not leave the file for later tests. The
            ' last assert checks the state without the file.
            IO.File.Delete(licencija)
        End Try
        Assert.False(Helper.ArProgramaRegistruota())
    End Sub

    <Fact>
    Sub J27_ApieLangas()
        NaujaDb()
        Dim langas As Pagrindine = AtidarytiImone(SukurtiImone("UAB Pardavėjas", "300000001", ""))
        langas.ApieToolStripMenuItem.PerformClick()
        ' The About window's title starts with the product name and version.
        Assert.StartsWith("Inviare 1.0.0", Global.Inviare.My.MyProject.Forms.Apie.lblPavadinimas.Text)
        Global.Inviare.My.MyProject.Forms.Apie.Close()
    End Sub

End Class
