''' <summary>
''' Lets the user pick a company from a list, loads that company's row into the shared EinamaImone
''' state, builds its per-company table names, and then hands over to the Pagrindine form.
''' AtnaujintiImoniuSarasa fills two list boxes in parallel: lstIDs holds each row's ID and
''' lstImones its display text, so one selected index addresses both. The list is rebuilt on every
''' activation unless AR_NAUJINTI_LISTBOX is cleared, which the delete handler does while its
''' confirmation dialogs are open. On load, first-run settings are written and the Imones table is
''' created if it is missing. The user can also switch to another database file.
''' </summary>
Public Class Login

    Private Sub btnPasirinkti_Click(sender As Object, e As EventArgs) Handles btnPasirinkti.Click

        Pasirinkti()

    End Sub

    Private Function gautiPasirinktosImonesID(ByVal pasirinktasIndeksas As Integer) As String

        ' -1 is the ListBox value for no selection; returning Nothing lets callers show the "no
        ' company selected" message.
        If pasirinktasIndeksas = -1 Then Return Nothing

        ' Reads the hidden ID list at the same index, relying on both lists being filled in the
        ' same order.
        Return lstIDs.Items(pasirinktasIndeksas).ToString

    End Function
    Private Function gautiPasirinktosImonesKoda(ByVal pasirinktasIndeksas As Integer) As String

        Dim rez As String

        If pasirinktasIndeksas = -1 Then Return Nothing

        ' Display text is built as "<first field>, <second field>", so the part before the first
        ' comma is taken; for "123456, UAB X" this gives "123456".
        rez = lstImones.Items(pasirinktasIndeksas).ToString.Split(","c)(0).TrimStart()

        Return rez

    End Function
    Private Sub Pasirinkti()

        EinamaImone.ID = gautiPasirinktosImonesID(lstImones.SelectedIndex)
        EinamaImone.imonesKodas = gautiPasirinktosImonesKoda(lstImones.SelectedIndex)

        ' In VB an empty string also compares equal to Nothing, so an empty ID or code stops here
        ' as well.
        If EinamaImone.ID = Nothing Or EinamaImone.imonesKodas = Nothing Then
            MessageBox.Show("Nepasirinkta įmonė!")
            Exit Sub
        End If

        ' Each company has its own set of tables, named by suffixing the ID; for ID "3" the
        ' invoices table is "Fakturos_3".
        EinamaImone.gavejuLentele = "Gavejai_" + EinamaImone.ID
        EinamaImone.fakturuLentele = "Fakturos_" + EinamaImone.ID
        EinamaImone.fakturuDetalizacijuLentele = "FakturuDetalizacija_" + EinamaImone.ID
        EinamaImone.bankuLentele = "Bankai_" + EinamaImone.ID
        EinamaImone.GavejuBankuLentele = "GavejuBankai_" + EinamaImone.ID
        EinamaImone.pvmLentele = "Pvm_" + EinamaImone.ID
        EinamaImone.serijuLentele = "Serijos_" + EinamaImone.ID
        EinamaImone.SpausdinamuBankuLentele = "SpausdinamiBankai_" + EinamaImone.ID

        Dim dbCon As New System.Data.SQLite.SQLiteConnection(My.Settings.connectionString)

        Using dbCon

            Try
                dbCon.Open()

                ' The ID goes in as a parameter rather than being concatenated into the SQL text.
                Dim sql As String = "SELECT * FROM Imones WHERE id=@id"

                Using dbCmd As New System.Data.SQLite.SQLiteCommand(sql, dbCon)

                    dbCmd.Parameters.AddWithValue("@id", EinamaImone.ID)

                    Dim reader = dbCmd.ExecuteReader

                    ' If no row matches, the detail fields keep whatever values they already had.
                    If reader.HasRows Then

                        reader.Read()
                        ' Columns are read by position, so this depends on the column order of the
                        ' Imones table: 1 is the name, 2 the company code, 3 the VAT code, and so
                        ' on up to 12.
                        EinamaImone.pavadinimas = reader.GetValue(1).ToString
                        EinamaImone.imonesKodas = reader.GetValue(2).ToString
                        EinamaImone.pvmKodas = reader.GetValue(3).ToString
                        EinamaImone.adresas = reader.GetValue(4).ToString
                        EinamaImone.telefonas = reader.GetValue(5).ToString
                        EinamaImone.elPastas = reader.GetValue(6).ToString
                        EinamaImone.arFizinisAsmuo = reader.GetValue(7).ToString
                        EinamaImone.pasirasantysis = reader.GetValue(8).ToString
                        EinamaImone.pareigos = reader.GetValue(9).ToString
                        EinamaImone.kaipVadinti = reader.GetValue(10).ToString
                        EinamaImone.kasYraKodasLT = reader.GetValue(11).ToString
                        EinamaImone.kasYraKodasEN = reader.GetValue(12).ToString

                    End If
                    reader.Close()

                End Using

            Catch ex As Exception

                ' Rethrows unchanged; the enclosing Using still disposes the connection.
                Throw

            End Try

        End Using

        ' A company counts as a VAT payer exactly when its VAT code is non-empty.
        If EinamaImone.pvmKodas <> Nothing Then
            EinamaImone.arPvmMoketojas = True
        Else
            EinamaImone.arPvmMoketojas = False
        End If

        ' Pagrindine is shown before this form closes, so Login_FormClosed still finds an open
        ' form and does not end the process.
        Pagrindine.Show()
        Me.Close()

    End Sub

    Private Sub btnNaujaImone_Click(sender As Object, e As EventArgs) Handles btnNaujaImone.Click

        Dim naujaImone As New NaujaImone
        ' While this modal dialog is open, Login is inactive; when it closes, Activated fires and
        ' the list is rebuilt, picking up any newly added company.
        naujaImone.ShowDialog()
        naujaImone.Dispose()

    End Sub

    Private Sub Login_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim poParser As New Karambolo.PO.POParser

        If My.Settings.firstRun Then

            ' The database and the default invoice folder go under the per-user application data
            ' folder, and foreign keys are switched on in the connection string.
            My.Settings.dbPath = Application.UserAppDataPath & "\Faktura.db"
            My.Settings.connectionString = "URI=file:" + My.Settings.dbPath + ";foreign keys=True;"

            If My.Settings.FakturuSaugojimoKelias = "" Then
                Dim SaugojimoKelias As New IO.DirectoryInfo(Application.UserAppDataPath & "\Fakturos")
                Try
                    If Not SaugojimoKelias.Exists Then
                        SaugojimoKelias.Create()
                    End If
                    My.Settings.FakturuSaugojimoKelias = SaugojimoKelias.ToString
                Catch ex As Exception
                    MessageBox.Show("Klaida kuriant faktūrų aplankalą " & SaugojimoKelias.ToString)
                    ' Without a usable invoice folder the program stops instead of continuing.
                    Application.Exit()
                End Try
            End If

            ' Saving the cleared flag makes later launches skip this block.
            My.Settings.firstRun = False
            My.Settings.Save()

        End If

        EinamaImone.ProgramRegistruota = Helper.ArProgramaRegistruota

        If Not Sql.arEgzistuojaImoniuLentele Then

            ' If the table already existed, the list is filled here; otherwise the Activated
            ' handler fills it once the form is shown.
            If Not Sql.SukurtiImoniuLentele Then
                MessageBox.Show("Kritinė klaida kuriant įmonių lentelę! Programa dabar užsidarys.")
                Application.Exit()
            End If

        Else

            AtnaujintiImoniuSarasa()

        End If

    End Sub

    Private Sub AtnaujintiImoniuSarasa()

        ' Both lists are cleared together so their indices stay aligned.
        lstImones.Items.Clear()
        lstIDs.Items.Clear()

        Dim imone As New Imone
        Dim imoniuSarasas As List(Of String()) = imone.gautiImoniuSarasa

        If Not IsNothing(imoniuSarasas) Then

            For Each imoneArray In imoniuSarasas

                lstIDs.Items.Add(imoneArray.GetValue(0))
                lstImones.Items.Add(imoneArray.GetValue(1) + ", " + imoneArray.GetValue(2))

            Next

            ' Selects the first entry so that Pasirinkti has a company to use without an explicit
            ' click.
            lstImones.SelectedIndex = 0

        End If

    End Sub

    Dim AR_NAUJINTI_LISTBOX As Boolean = True 'Aprašykime, kad pašalinus vieną įmonę, ir patvirtinkus, užsidarius tai patvirtinimo dialogo langui, 
    'buvo suvyksta šis eventas ir būtų panaikintas įmonės sąrašas, o dar labiau puola į akis, kad pasirinkimas gryžtų atgal į sąrašo viršų, todėl 
    'uždėsime šį kintamąjį valdymui, kuris bus TRUE iki kol norime kad sąrašas būtų naujinamas automatiškai.

    Private Sub Login_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If AR_NAUJINTI_LISTBOX Then
            AtnaujintiImoniuSarasa()
        End If

    End Sub

    Private Sub lstImones_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstImones.MouseDoubleClick
        ' Double-clicking on empty space below the items does nothing.
        If lstImones.IndexFromPoint(e.Location) <> ListBox.NoMatches Then
            Pasirinkti()
        End If
    End Sub

    Private Sub BtnDaugiau_Click(sender As Object, e As EventArgs) Handles BtnDaugiau.Click

        ' Opens the menu directly under the button.
        ContextDaugiau.Show(BtnDaugiau, 0, BtnDaugiau.Height)

    End Sub

    Private Sub ToolStripDaugiauIstrinti_Click(sender As Object, e As EventArgs) Handles ToolStripDaugiauIstrinti.Click
        Dim ImonesID As String = gautiPasirinktosImonesID(lstImones.SelectedIndex)
        Dim ImonesKodas As String = gautiPasirinktosImonesKoda(lstImones.SelectedIndex)

        If ImonesID = Nothing Then
            MessageBox.Show("Nepasirinkta įmonė!")
            Exit Sub
        End If

        Dim imone As New Imone
        ' Used in the confirmation text; Nothing means the name could not be read, so deletion is
        ' abandoned.
        Dim ImonesPavadinimas As String = imone.GautiImonesPavadinima(ImonesID)

        If ImonesPavadinimas = Nothing Then
            MessageBox.Show("Nenumatyta klaida bandant nuskaityti trinamos įmonės pavadinimą iš duomenų bazės!")
            Exit Sub
        End If

        AR_NAUJINTI_LISTBOX = False

        ' Two confirmations are required because the operation removes the company and all of its
        ' related data.
        If MessageBox.Show("Ar tikrai norite pašalinti pasirinktą įmonę " & ImonesPavadinimas & "?", "Patvirtinkite", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            If MessageBox.Show("BUS PAŠALINTA ĮMONĖ " & ImonesPavadinimas & " IR VISA SU JA SUSIJUSI INFORMACIJA. OPERACIJA NEGRĮŽTAMA. AR TIKRAI NORITE TĘSTI?", "Patvirtinkite", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                'Prašalinam visas su įmone susijusias lenteles
                Dim salinamaImone As New Imone
                If salinamaImone.IstrintiImone(ImonesID) Then
                    MessageBox.Show("Įmonė ir visi jos duomenys pašalinti iš duomenų bazės!")
                    ' Refreshes explicitly, since the Activated refresh is suppressed while the
                    ' flag is False.
                    AtnaujintiImoniuSarasa()
                Else
                    MessageBox.Show("Nenumatyta klaida šalinant įmonę!")
                End If

            End If
        End If

        ' Restored on every path after the dialogs, whether or not anything was deleted.
        AR_NAUJINTI_LISTBOX = True

    End Sub

    Private Sub Login_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Ends the process only when no form remains open, e.g. when the user closes Login without
        ' choosing a company.
        If Application.OpenForms.Count = 0 Then
            Environment.Exit(0)
        End If
    End Sub

    Private Sub ToolStripDaugiauPasirinktiDB_Click(sender As Object, e As EventArgs) Handles ToolStripDaugiauPasirinktiDB.Click

        pasirinktiDbFailaDialog.FileName = "Faktura.db"
        If pasirinktiDbFailaDialog.ShowDialog() = DialogResult.OK Then
            My.Settings.dbPath = pasirinktiDbFailaDialog.FileName
            My.Settings.connectionString = "URI=file:" + My.Settings.dbPath + ";foreign keys=true;"
            My.Settings.Save()
            ' Reload makes the in-memory settings match what was just saved before the new
            ' database is queried.
            My.Settings.Reload()

            ' A newly chosen file may lack the Imones table, so it is checked and created exactly
            ' as on load.
            If Not Sql.arEgzistuojaImoniuLentele Then

                If Not Sql.SukurtiImoniuLentele Then
                    MessageBox.Show("Kritinė klaida kuriant įmonių lentelę! Programa dabar užsidarys.")
                    Application.Exit()
                End If

            End If

            AtnaujintiImoniuSarasa()

        End If

    End Sub

End Class
