' Shows and edits the application's stored settings and the open company's details.
' Nustatymai_Load copies My.Settings and EinamaImone into the controls and fills the VAT rate
' lists and the bank account grid. Three buttons save separately. btn_Issaugoti_Click stores the
' general settings and restarts the program if a new database file was picked.
' btnIssaugotiRekvizitus_Click passes the company fields and grid rows to Imone.atnaujinti and
' restarts on success. btnIssaugotiKiti_Click stores the remaining texts and REST settings. The
' hidden CmbPvmIds must stay index-aligned with CmbNumatytasPvm, and the logo size controls are
' enabled or disabled together with the logo path.
Imports System.Data.SQLite
Public Class Nustatymai
    ''' <summary>
    ''' Set by btnDuomenuBazesFailas_Click to whether its last dialog was confirmed, and read only
    ''' in btn_Issaugoti_Click, which restarts the program after saving when it is True.
    ''' </summary>
    Private arPerkrauti As Boolean = False

    Private Sub btn_Issaugoti_Click(sender As Object, e As EventArgs) Handles btn_Issaugoti.Click
        ' Checked before any setting is changed, so a refused save leaves none of them changed in
        ' memory for another tab's save to store.
        If txtFakturuSaugojimoKelias.Text = "" Then
            MessageBox.Show("Nurodykite faktūrų saugojimo kelią!")
            Exit Sub
        End If

        ' The rate id comes from the hidden CmbPvmIds, whose selected index is kept equal to the
        ' visible rate list by CmbNumatytasPvm_SelectedIndexChanged. With no company open there is
        ' no rate, and the stored id stays.
        If CmbPvmIds.Text <> "" Then My.Settings.PvmId = CInt(CmbPvmIds.Text)
        ' The index is mapped to a culture name, and Nustatymai_Load maps it back. Index 2 stores
        ' an empty string, which the case label gives as both languages. Any other index,
        ' including -1 when nothing is selected, stores "lt-LT".
        Dim indexLang As Integer = lst_keistiKalba.SelectedIndex
        Dim nustatymuLanguage As String = ""
        Select Case indexLang
            Case 0 'lt-LT
                nustatymuLanguage = "lt-LT"
            Case 1 'en-US
                nustatymuLanguage = "en-US"
            Case 2 'lt-LT/en-US
                nustatymuLanguage = ""
            Case Else
                nustatymuLanguage = "lt-LT"
        End Select

        My.Settings.FKalba = nustatymuLanguage

        My.Settings.FakturuSaugojimoKelias = txtFakturuSaugojimoKelias.Text()
        My.Settings.LogotipoKelias = txtLogotipoKelias.Text()
        ' The connection string is rebuilt from the text box, so a path of Faktura.db gives
        ' "URI=file:Faktura.db;foreign keys=True;".
        My.Settings.dbPath = txtDuomenuBazesFailas.Text()
        My.Settings.connectionString = "URI=file:" & My.Settings.dbPath & ";foreign keys=True;"
        ' CInt throws on text that is not a whole number, and that happens before Save, so nothing
        ' reaches disk in that case.
        My.Settings.tikslumas = CInt(cmbTikslumas.Text)
        My.Settings.rekvizitaiVienojeEiluteje = checkRekvizitaiVienojeEiluteje.Checked
        My.Settings.visadaSpausdintiGaunantiji = checkVisadaSpausdintiSaskGavo.Checked
        My.Settings.logotipoLygiavimas = cmbLogoLygiavimas.Text
        My.Settings.logoAukstis = Convert.ToDouble(numUpDownLogoAukstis.Value)
        My.Settings.logoPlotis = Convert.ToDouble(numUpDownLogoPlotis.Value)
        My.Settings.originalusLogoDydis = checkOriginalusLogo.Checked
        My.Settings.fakturosPavBold = checkFakturosPavBold.Checked
        My.Settings.nespausdintiBankoKodo = CheckNespausdintiBankoKodo.Checked
        My.Settings.iSAFFailoKelias = txtiSAFFailoKelias.Text()
        ' Set before Save, so the font size is kept across a restart.
        My.Settings.sriftoDydis = CInt(cmbSriftoDydis.Text)

        ' Save writes every value set above, and Reload then reads the stored values back into
        ' My.Settings.
        My.Settings.Save()
        My.Settings.Reload()
        If arPerkrauti Then
            MessageBox.Show("Buvo keistas duomenų bazės kelias. Programa persikraus!")
            Application.Restart()
        End If
        Me.Close()


    End Sub
    ''' <summary>
    ''' Both combos are cleared and refilled from the same list in the same order, so index i in the
    ''' visible list matches the id at index i in CmbPvmIds. Element 0 of each row is the id,
    ''' element 1 is the label, and element 3 is divided by 100 for display. For example, a label
    ''' PVM1 with element 3 equal to 2100 is shown as "PVM1 - 21%".
    ''' </summary>
    Private Sub UzkrautiPvmTarifuSarasa()
        Dim pvmTarifai As List(Of String()) = Pvm.GautiPvmTarifus()
        CmbNumatytasPvm.Items.Clear()
        CmbPvmIds.Items.Clear()
        If Not IsNothing(pvmTarifai) Then
            For Each pvmTarifas As String() In pvmTarifai
                CmbPvmIds.Items.Add(pvmTarifas.GetValue(0))
                If pvmTarifas.GetValue(3) = Nothing Then
                    CmbNumatytasPvm.Items.Add(pvmTarifas.GetValue(1))
                Else
                    CmbNumatytasPvm.Items.Add(pvmTarifas.GetValue(1) & " - " & pvmTarifas.GetValue(3) / 100 & "%")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' With no company open, as when Sql.arEgzistuojaImoniuLentele opens this window on a database
    ''' file that cannot be read, the company's rates and bank accounts are not read, so that
    ''' another file can be chosen and saved.
    ''' </summary>
    Private Sub Nustatymai_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Try
            ' If the rate query throws an SQLiteException, ID is cleared, so the check at the end
            ' of this method skips the bank grid.
            If EinamaImone.ID <> Nothing Then UzkrautiPvmTarifuSarasa()
        Catch ex As SQLiteException
            ' A company made before a file that is no database was chosen is none of its companies.
            EinamaImone.ID = Nothing
        End Try
        ' An unset Integer setting compares equal to Nothing (0). In that case the default id is
        ' looked up by the code "PVM1" and saved at once.
        If My.Settings.PvmId = Nothing Then
            My.Settings.PvmId = Pvm.GautiIdPagalPvmKoda("PVM1")
            My.Settings.Save()
        End If
        ' If the stored id is not in the list, IndexOf gives -1 and nothing is selected. Setting
        ' the hidden combo directly keeps both equal even when the index does not change and so no
        ' SelectedIndexChanged event fires.
        CmbNumatytasPvm.SelectedIndex = CmbPvmIds.Items.IndexOf(My.Settings.PvmId.ToString())
        CmbPvmIds.SelectedIndex = CmbNumatytasPvm.SelectedIndex

        lst_keistiKalba.SelectedValue = My.Settings.FKalba
        Select Case My.Settings.FKalba
            Case "lt-LT"
                lst_keistiKalba.SelectedIndex = 0
            Case "en-US"
                lst_keistiKalba.SelectedIndex = 1
            Case ""
                lst_keistiKalba.SelectedIndex = 2

        End Select

        txtFakturuSaugojimoKelias.Text() = My.Settings.FakturuSaugojimoKelias
        txtLogotipoKelias.Text() = My.Settings.LogotipoKelias
        txtDuomenuBazesFailas.Text() = My.Settings.dbPath
        txtiSAFFailoKelias.Text() = My.Settings.iSAFFailoKelias
        cmbTikslumas.Text = My.Settings.tikslumas
        checkRekvizitaiVienojeEiluteje.Checked = My.Settings.rekvizitaiVienojeEiluteje
        checkVisadaSpausdintiSaskGavo.Checked = My.Settings.visadaSpausdintiGaunantiji
        CheckNespausdintiBankoKodo.Checked = My.Settings.nespausdintiBankoKodo
        cmbLogoLygiavimas.Text = My.Settings.logotipoLygiavimas
        numUpDownLogoPlotis.Value = My.Settings.logoPlotis
        numUpDownLogoAukstis.Value = My.Settings.logoAukstis
        ' Without a stored logo path, the size and alignment controls are disabled, as
        ' btnPasalintiLogotipa_Click leaves them. Setting Checked to True raises
        ' checkOriginalusLogo_CheckStateChanged, which reloads the size from the image file.
        If My.Settings.LogotipoKelias <> "" Then checkOriginalusLogo.Checked = My.Settings.originalusLogoDydis Else checkOriginalusLogo.Enabled = False : numUpDownLogoAukstis.Enabled = False : numUpDownLogoPlotis.Enabled = False : cmbLogoLygiavimas.Enabled = False
        cmbSriftoDydis.Text = My.Settings.sriftoDydis
        checkFakturosPavBold.Checked = My.Settings.fakturosPavBold

        txtPavadinimas.Text() = EinamaImone.pavadinimas
        txtKodas.Text() = EinamaImone.imonesKodas
        txtPvmKodas.Text() = EinamaImone.pvmKodas
        txtAdresas.Text() = EinamaImone.adresas
        lblID.Text() = EinamaImone.ID
        txtTelefonas.Text() = EinamaImone.telefonas
        txtElPastas.Text() = EinamaImone.elPastas
        txtPasirasantysis.Text() = EinamaImone.pasirasantysis
        txtPasirasanciojoPareigos.Text() = EinamaImone.pareigos
        cmbKaipVadinti.Text = EinamaImone.kaipVadinti
        ' Only the string "0" means the company is not a natural person; any other value checks
        ' the box, and its CheckStateChanged handler relabels the name field.
        If EinamaImone.arFizinisAsmuo = "0" Then
            checkArFizinis.Checked = False
        Else : checkArFizinis.Checked = True
        End If
        cmbKodas.Text() = EinamaImone.kasYraKodasLT
        CmbKodasEn.Text() = EinamaImone.kasYraKodasEN

        txtIsankstinesSaskPavadinimas.Text() = My.Settings.isankstinesSaskPav
        txtAtvirkstinioPVMPastaba.Text() = My.Settings.atvirkstinioPVMPastaba

        TxtRestAPIUrl.Text() = My.Settings.restAPIUrl
        TxtVartotojoRaktas.Text() = My.Settings.vartotojoRaktas
        TxtVartotojoSlapt.Text() = My.Settings.vartotojoSlapt

        ' With no company open, the settings above are still shown but the bank grid stays empty.
        If EinamaImone.ID = Nothing Then Exit Sub
        ' With auto-generation off, only the designer's columns are shown, each bound by
        ' DataPropertyName, so these names must match the columns in the SELECT below.
        datagridBankaiN.AutoGenerateColumns = False
        datagridBankaiN.Columns("colSpausdinti").DataPropertyName = "spausdinti"
        datagridBankaiN.Columns("colPagrindine").DataPropertyName = "pagrindinesaskaita"
        datagridBankaiN.Columns("colBankoPavadinimas").DataPropertyName = "bankopavadinimas"
        datagridBankaiN.Columns("colSaskaita").DataPropertyName = "bankosaskaita"
        datagridBankaiN.Columns("colKodas").DataPropertyName = "bankokodas"
        datagridBankaiN.Columns("colSwift").DataPropertyName = "swiftkodas"
        datagridBankaiN.Columns("colLei").DataPropertyName = "leikodas"
        datagridBankaiN.Columns("colAdresas").DataPropertyName = "bankoadresas"
        Using dbConnection As New SQLiteConnection(My.Settings.connectionString)
            Try
                dbConnection.Open()
                Using dbCommand As New SQLiteCommand(dbConnection)
                    ' The table name comes from EinamaImone.bankuLentele, so each company reads
                    ' its own bank table.
                    Dim strSQL As String = "SELECT spausdinti, pagrindinesaskaita, bankopavadinimas, bankosaskaita, bankokodas, swiftkodas, leikodas, bankoadresas FROM " & EinamaImone.bankuLentele
                    Dim lentele As New DataSet
                    Using adapter As New SQLiteDataAdapter(strSQL, dbConnection)
                        adapter.Fill(lentele)
                        Helper.uzpildytiLentele(datagridBankaiN, lentele.Tables(0))
                    End Using
                End Using
            Catch ex As Exception
                ' The exception is rethrown unchanged; Finally still closes the connection before
                ' the Using block disposes it.
                Throw
            Finally
                dbConnection.Close()
            End Try
        End Using


    End Sub

    Private Sub btn_PasirinktiFakturuSaugojimoKelia_Click(sender As Object, e As EventArgs) Handles btn_PasirinktiFakturuSaugojimoKelia.Click
        If pasirinktiKatalogaFolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFakturuSaugojimoKelias.Text() = pasirinktiKatalogaFolderBrowser.SelectedPath
        End If

    End Sub

    Private Sub btnPasirinktiLogotipa_Click(sender As Object, e As EventArgs) Handles btnPasirinktiLogotipa.Click
        If pasirinktiLogotipaDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtLogotipoKelias.Text() = pasirinktiLogotipaDialog.FileName
            checkOriginalusLogo.Enabled = True
            numUpDownLogoAukstis.Enabled = True
            numUpDownLogoPlotis.Enabled = True
            cmbLogoLygiavimas.Enabled = True
            uzkrautiLogotipoInfo()
        End If
    End Sub

    Private Sub btnDuomenuBazesFailas_Click(sender As Object, e As EventArgs) Handles btnDuomenuBazesFailas.Click
        ' Choosing a file changes the database settings in memory immediately, but the restart
        ' happens only when btn_Issaugoti is pressed. Cancelling resets the restart flag.
        pasirinktiDbDialog.FileName = "Faktura.db"
        If pasirinktiDbDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.dbPath = pasirinktiDbDialog.FileName
            My.Settings.connectionString = "URI=file:" & My.Settings.dbPath & ";foreign keys=True;"
            txtDuomenuBazesFailas.Text() = pasirinktiDbDialog.FileName
            arPerkrauti = True
        Else
            arPerkrauti = False
        End If

    End Sub

    Private Sub btnIssaugotiRekvizitus_Click(sender As Object, e As EventArgs) Handles btnIssaugotiRekvizitus.Click
        ' Every text field is trimmed except the combos. The grid rows and the ID shown in lblID
        ' go to Imone, whose atnaujinti result decides between an error message and an immediate
        ' restart.
        Dim naujaImone As New Imone(txtPavadinimas.Text.Trim(), txtKodas.Text.Trim(), txtPvmKodas.Text.Trim(), txtAdresas.Text.Trim, txtTelefonas.Text.Trim(), txtElPastas.Text.Trim(), checkArFizinis.Checked, txtPasirasantysis.Text.Trim, txtPasirasanciojoPareigos.Text.Trim(), cmbKaipVadinti.Text, datagridBankaiN.Rows, lblID.Text(), cmbKodas.Text, CmbKodasEn.Text)
        If Not naujaImone.atnaujinti Then
            MessageBox.Show("Klaida atnaujinant įmonės rekvizitus!")
        Else
            MessageBox.Show("Buvo atnaujinti įmonės rekvizitai. Programa persikraus!")
            Application.Restart()
        End If


    End Sub

    Private Sub btnPasalintiLogotipa_Click(sender As Object, e As EventArgs) Handles btnPasalintiLogotipa.Click
        ' Only the controls are cleared here; the stored logo settings change when btn_Issaugoti
        ' saves them.
        txtLogotipoKelias.Text() = ""
        numUpDownLogoPlotis.Value = 0
        numUpDownLogoPlotis.Enabled = False
        numUpDownLogoAukstis.Value = 0
        numUpDownLogoAukstis.Enabled = False
        cmbLogoLygiavimas.Enabled = False
        checkOriginalusLogo.Checked = False
        checkOriginalusLogo.Enabled = False

    End Sub

    Private Sub checkOriginalusLogo_CheckStateChanged(sender As Object, e As EventArgs) Handles checkOriginalusLogo.CheckStateChanged

        ' When checked, the spinners take the image's own size and are locked. When unchecked,
        ' they become editable again and keep their last values.
        If checkOriginalusLogo.Checked Then
            uzkrautiLogotipoInfo()
            numUpDownLogoAukstis.Enabled = False
            numUpDownLogoPlotis.Enabled = False
        Else
            numUpDownLogoAukstis.Enabled = True
            numUpDownLogoPlotis.Enabled = True
        End If

    End Sub
    Private Sub uzkrautiLogotipoInfo()
        Try
            ' XImage.FromFile comes from PdfSharpCore, and PointHeight and PointWidth give the
            ' size in points. Any failure, such as a missing file or a value outside a spinner's
            ' range, shows one message and leaves the spinners as they were.
            Dim image = PdfSharpCore.Drawing.XImage.FromFile(txtLogotipoKelias.Text)
            Dim aukstis As Double = image.PointHeight
            Dim plotis As Double = image.PointWidth

            ' The Double is converted to text and parsed back as Decimal to fit the
            ' NumericUpDown.Value type.
            numUpDownLogoAukstis.Value = Decimal.Parse(aukstis)
            numUpDownLogoPlotis.Value = Decimal.Parse(plotis)
        Catch ex As Exception
            MessageBox.Show("Klaida užkraunant logotipo informaciją.")
        End Try
    End Sub

    Private Sub checkArFizinis_CheckStateChanged(sender As Object, e As EventArgs) Handles checkArFizinis.CheckStateChanged
        If checkArFizinis.Checked = True Then
            lblPavadinimas.Text = "Vardas Pavardė"
        Else
            lblPavadinimas.Text = "Pavadinimas"
        End If
    End Sub

    Private Sub btnIssaugotiKiti_Click(sender As Object, e As EventArgs) Handles btnIssaugotiKiti.Click
        ' An empty or blank name is refused before any setting in this tab changes.
        If txtIsankstinesSaskPavadinimas.Text.Trim = "" Then
            MessageBox.Show("Išankstinės sąskaitos pavadinimas negali būti tuščias")
            Exit Sub
        Else
            My.Settings.isankstinesSaskPav = txtIsankstinesSaskPavadinimas.Text.Trim()
        End If
        My.Settings.atvirkstinioPVMPastaba = txtAtvirkstinioPVMPastaba.Text.Trim()


        ' The URL is trimmed, but the key and secret are stored exactly as typed.
        My.Settings.restAPIUrl = TxtRestAPIUrl.Text.Trim()
        My.Settings.vartotojoRaktas = TxtVartotojoRaktas.Text
        My.Settings.vartotojoSlapt = TxtVartotojoSlapt.Text
        My.Settings.Save()
        My.Settings.Reload()
        Me.Close()
    End Sub

    Private Sub btniSAFFailoKelias_Click(sender As Object, e As EventArgs) Handles btniSAFFailoKelias.Click
        If pasirinktiKatalogaFolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtiSAFFailoKelias.Text() = pasirinktiKatalogaFolderBrowser.SelectedPath
        End If
    End Sub

    Private Sub CmbNumatytasPvm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNumatytasPvm.SelectedIndexChanged
        ' Keeps the hidden id list at the same index as the visible rate list, so
        ' btn_Issaugoti_Click reads the id of the rate shown.
        CmbPvmIds.SelectedIndex = CmbNumatytasPvm.SelectedIndex

    End Sub
End Class
