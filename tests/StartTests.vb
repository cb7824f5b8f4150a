Imports System.IO

Public Class StartTests

    <Fact>
    Sub J1_PirmasPaleidimasSukuriaDbIrRodoImones()
        NaujaDb()
        ' firstRun set to True and an empty invoices folder set up a first start. Showing Login
        ' must then clear the flag, set the database path, and create the folder and the companies
        ' table.
        Global.Inviare.My.Settings.firstRun = True
        Global.Inviare.My.Settings.FakturuSaugojimoKelias = ""
        Using login As New Login
            login.Show()
            Assert.False(Global.Inviare.My.Settings.firstRun)
            Assert.EndsWith("Faktura.db", Global.Inviare.My.Settings.dbPath)
            Assert.True(Directory.Exists(Global.Inviare.My.Settings.FakturuSaugojimoKelias))
            Assert.True(Sql.arEgzistuojaImoniuLentele())
        End Using
    End Sub

    <Fact>
    Sub J2_NaujaImoneSukuriaLentelesPvmKodusIrBankus()
        NaujaDb()
        Dim id As String = SukurtiImone("UAB Testas", "300000001", "LT100000001")
        Assert.Equal(5, Pvm.GautiPvmTarifus().Count)
        ' Each company has its own bank table, named Bankai_ followed by its ID. Index 2 of a row
        ' is the account number.
        Dim bankai = New Bankas().GautiBankuRekvizitus("Bankai_" & id, False, Nothing)
        Assert.Equal("LT127300010000000001", bankai(0)(2))
        Assert.Equal("UAB Testas", New Imone().GautiImonesPavadinima(id))
    End Sub

    <Fact>
    Sub J2_TusciasKodasPazymimasIrAtmetamas()
        NaujaDb()
        Using f As New NaujaImone
            f.Show()
            f.txtPavadinimas.Text = "UAB Be kodo"
            f.txtKodas.Text = ""
            ' validuojam is private, so it is called by reflection. With an empty code it returns
            ' False and sets an error on the code box.
            Assert.False(GetType(NaujaImone).GetMethod("validuojam", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing))
            Assert.NotEqual("", f.ErrorProvider1.GetError(f.txtKodas))
        End Using
        ' With no company saved, the list is Nothing rather than empty.
        Assert.Null(New Imone().gautiImoniuSarasa())
    End Sub

    <Fact>
    Sub J3_J6_ImonesPasirinkimasAtidaroPagrindiniLanga()
        NaujaDb()
        Dim pirma As String = SukurtiImone("UAB Pirma", "300000001", "LT100000001")
        Dim antra As String = SukurtiImone("MB Antra", "300000002", "")
        Dim langas As Pagrindine = AtidarytiImone(antra)
        Assert.Equal("MB Antra", EinamaImone.pavadinimas)
        ' Invoice tables are also per company: Fakturos_ followed by the ID.
        Assert.Equal("Fakturos_" & antra, EinamaImone.fakturuLentele)
        Assert.False(EinamaImone.arPvmMoketojas)
        Assert.EndsWith("Dirbama su MB Antra", langas.Text)
        langas.Hide()
        AtidarytiImone(pirma)
        Assert.Equal("UAB Pirma", EinamaImone.pavadinimas)
        Assert.True(EinamaImone.arPvmMoketojas)
    End Sub

    <Fact>
    Sub J4_ImonesTrynimasPasalinaJosLenteles()
        NaujaDb()
        Dim id As String = SukurtiImone("UAB Trinama", "300000009", "")
        Assert.True(New Imone().IstrintiImone(id))
        Assert.Null(New Imone().gautiImoniuSarasa())
        ' Deleting a company drops its bank table, so reading from that table raises
        ' SQLiteException.
        Assert.Throws(Of System.Data.SQLite.SQLiteException)(Function() New Bankas().GautiBankuRekvizitus("Bankai_" & id, False, Nothing))
    End Sub

    <Fact>
    Sub J5_KitasDbFailasGaunaImoniuLentele()
        Dim aplankas As String = NaujaDb()
        Global.Inviare.My.Settings.dbPath = Path.Combine(aplankas, "Kitas.db")
        ' Another database file. SukurtiImoniuLentele creates the companies table in it, and the
        ' file exists afterwards.
        Global.Inviare.My.Settings.connectionString = "URI=file:" & Global.Inviare.My.Settings.dbPath + ";foreign keys=true;"
        Assert.False(Sql.arEgzistuojaImoniuLentele())
        Assert.True(Sql.SukurtiImoniuLentele())
        Assert.True(File.Exists(Global.Inviare.My.Settings.dbPath))
    End Sub

End Class
