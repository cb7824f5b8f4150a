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
        ' Every setting back to its default, as on a new machine.
        For Each nustatymas As Configuration.SettingsProperty In Global.Inviare.My.Settings.Properties
            Global.Inviare.My.Settings(nustatymas.Name) = ComponentModel.TypeDescriptor.GetConverter(nustatymas.PropertyType).ConvertFromInvariantString(nustatymas.DefaultValue.ToString)
        Next
        Global.Inviare.My.Settings.firstRun = False
        Global.Inviare.My.Settings.dbPath = Path.Combine(aplankas, "Faktura.db")
        Global.Inviare.My.Settings.connectionString = "URI=file:" & Global.Inviare.My.Settings.dbPath & ";foreign keys=True;"
        Global.Inviare.My.Settings.FakturuSaugojimoKelias = Path.Combine(aplankas, "Fakturos")
        Sql.SukurtiImoniuLentele()
        ' As Main does at the program's start.
        MigraDocCore.DocumentObjectModel.MigraDoc.DocumentObjectModel.Shapes.ImageSource.ImageSourceImpl = New PdfSharpCore.Utils.ImageSharpImageSource(Of SixLabors.ImageSharp.PixelFormats.Rgba32)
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
            f.CheckNePvmMoketojas.CheckState = If(pvmKodas = "", CheckState.Checked, CheckState.Unchecked)
            f.txtPvmKodas.Text = pvmKodas
            f.datagridBankai.Rows.Add(True, True, "Swedbank", "LT127300010000000001", "73000", "HABALT22")
            f.btnGerai.PerformClick()
        End Using
        Return EinamaImone.ID
    End Function

    ''' <summary>Chooses the company in Login and presses Pasirinkti: the main window opens.</summary>
    Function AtidarytiImone(id As String) As Pagrindine
        ' As after a restart: the windows of the company opened before are gone.
        For Each langas As Fakturos In Application.OpenForms.OfType(Of Fakturos).ToList()
            langas.Close()
            ' Mono's Close may leave the window among the open forms.
            langas.Dispose()
        Next
        Global.Inviare.My.MyProject.Forms.Fakturos = Nothing
        Global.Inviare.My.MyProject.Forms.Pagrindine = Nothing
        Dim login As New Login
        login.Show()
        login.lstImones.SelectedIndex = login.lstIDs.Items.IndexOf(id)
        login.btnPasirinkti.PerformClick()
        Return Global.Inviare.My.MyProject.Forms.Pagrindine
    End Function

    ''' <summary>Calls a form's private handler, as its control would.</summary>
    Function Kviesti(objektas As Object, metodas As String, ParamArray argumentai() As Object) As Object
        Return objektas.GetType().GetMethod(metodas, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(objektas, argumentai)
    End Function

    ''' <summary>Adds a series in the Serijos window and presses Išsaugoti.</summary>
    Sub SukurtiSerija(serija As String, numerioIlgis As Integer)
        Using f As New Serijos
            f.Show()
            f.DataGridView1.Rows.Add(False, numerioIlgis, serija, "Pardavimai", False, False)
            f.btnIssaugotiSerijas.PerformClick()
        End Using
    End Sub

    ''' <summary>Adds a buyer in the Pirkėjai window, with a bank account if given, saves it and selects its row.</summary>
    Function SukurtiPirkeja(pavadinimas As String, kodas As String, Optional saskaita As String = Nothing) As Gavejai
        Dim g As New Gavejai
        g.Show()
        g.btnNaujasGavejas.PerformClick()
        g.txtGPavadinimas.Text = pavadinimas
        g.txtGKodas.Text = kodas
        g.txtGAdresas.Text = "Laisvės al. 10, Kaunas"
        If saskaita IsNot Nothing Then g.datagridBankai.Rows.Add(False, "Luminor", saskaita, "40100", "AGBLLT2X")
        g.btnIrasytiGaveja.PerformClick()
        g.DataGridView1.Rows(g.DataGridView1.Rows.Count - 1).Selected = True
        Return g
    End Function

    ''' <summary>
    ''' Opens a new invoice from the main window (Ctrl+N), with the series' automatic number, a buyer
    ''' from the buyers list and the given lines {name, price, quantity}.
    ''' </summary>
    Function NaujaFaktura(serija As String, ParamArray eilutes()() As String) As Fakturos
        Global.Inviare.My.MyProject.Forms.Pagrindine.Atidaryti_N_Fakturos_Langa()
        Dim f As Fakturos = Global.Inviare.My.MyProject.Forms.Fakturos
        f.cmbFakturosSerija.SelectedItem = serija
        f.checkAutoNr.Checked = True
        Using g As Gavejai = SukurtiPirkeja("UAB Pirkėjas", "111222333")
            g.btnUzpildytiPagalGaveja.PerformClick()
        End Using
        For Each e In eilutes
            f.DataGridView2.Rows.Add(e(0), "vnt.", e(1), e(2))
        Next
        Kviesti(f, "paskaiciuotiDataGridSumas", New Object() {Nothing})
        f.uzkrautiSumas()
        Return f
    End Function

    ''' <summary>
    ''' The PDF's path in the invoices folder, made ready for the program to write and open: Mono 6.8
    ''' never hands a document to xdg-open, but starts a file with the execute bit, which the PDF
    ''' keeps when it is written over. Without it the program would show "Klaida atidarant PDF failą."
    ''' </summary>
    Function ParuostiPdf(failas As String) As String
        Dim kelias As String = IO.Path.Combine(Global.Inviare.My.Settings.FakturuSaugojimoKelias, failas)
        IO.File.WriteAllBytes(kelias, New Byte() {})
        Diagnostics.Process.Start("chmod", "+x """ & kelias & """").WaitForExit()
        Return kelias
    End Function

    Function PdfTekstas(kelias As String) As String
        Dim p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & kelias & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
        Dim tekstas As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return tekstas
    End Function

    ''' <summary>Opens the tab pages that hold the button, as a user does, and presses it.</summary>
    Sub Spausti(mygtukas As Button)
        Dim c As Control = mygtukas
        While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        End While
        mygtukas.PerformClick()
    End Sub

End Module
