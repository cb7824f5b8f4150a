Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own forms and modules on a new database in a temporary folder, as a user
''' would, without reaching a message box.
''' </summary>
Module Programa

    Function NaujaDb() As String
        Dim aplankas As String = Path.Combine(Path.GetTempPath(), "inviare-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(aplankas, "Fakturos"))
        Global.Inviare.My.Settings.firstRun = False
        Global.Inviare.My.Settings.dbPath = Path.Combine(aplankas, "Faktura.db")
        Global.Inviare.My.Settings.connectionString = "URI=file:" & Global.Inviare.My.Settings.dbPath & ";foreign keys=True;"
        Global.Inviare.My.Settings.FakturuSaugojimoKelias = Path.Combine(aplankas, "Fakturos")
        Global.Inviare.My.Settings.FKalba = "lt-LT"
        Global.Inviare.My.Settings.tikslumas = 2
        Global.Inviare.My.Settings.LogotipoKelias = ""
        Global.Inviare.My.Settings.PvmId = 0
        Global.Inviare.My.Settings.paskutinisNaudotasPVM = 0
        Sql.SukurtiImoniuLentele()
        Return aplankas
    End Function

    ''' <summary>Fills the Nauja įmonė window with one bank account and presses Gerai.</summary>
    Function SukurtiImone(pavadinimas As String, kodas As String, pvmKodas As String) As String
        Using f As New NaujaImone
            f.Show()
            f.txtPavadinimas.Text = pavadinimas
            f.txtKodas.Text = kodas
            f.txtAdresas.Text = "Gedimino pr. 1, Vilnius"
            f.txtPasirasantysis.Text = "Jonas Jonaitis"
            f.CheckNePvmMoketojas.Checked = (pvmKodas = "")
            f.txtPvmKodas.Text = pvmKodas
            f.datagridBankai.Rows.Add(True, True, "Swedbank", "LT127300010000000001", "73000", "HABALT22")
            f.btnGerai.PerformClick()
        End Using
        Return EinamaImone.ID
    End Function

    ''' <summary>Chooses the company in Login and presses Pasirinkti: the main window opens.</summary>
    Function AtidarytiImone(id As String) As Pagrindine
        Dim login As New Login
        login.Show()
        login.lstImones.SelectedIndex = login.lstIDs.Items.IndexOf(id)
        login.btnPasirinkti.PerformClick()
        Return Global.Inviare.My.MyProject.Forms.Pagrindine
    End Function

End Module
