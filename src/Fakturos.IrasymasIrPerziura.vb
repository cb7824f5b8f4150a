' Collects the invoice form's fields into a Faktura and, depending on the current mode, inserts
' it, updates it or generates a PDF from it, then recalculates the line and discount sums in
' DataGridView2. The mode is held in tabNaujas.Text as "Nauja", "Redaguoti" or "Peržiūrėti".
' uzkrautiTabPagalEsama, uzkrautiTabRedagavimui and uzkrautiTabPerziurai set it, and
' gautiFakturosDuomenisIsFormos reads it to pick the action. Rows chosen in DataGridView1 reach
' the edit or view tab through perduotiEilute. Discount mode changes and cell edits both rerun
' paskaiciuotiDataGridSumas followed by uzkrautiSumas, so the grid and the totals stay in step.
Imports System.ComponentModel
Imports System.Threading

Partial Public Class Fakturos
    Inherits System.Windows.Forms.Form

#Region "Pagrindiniai mygtukai"
    ''' <summary>
    ''' Entry point for the save button: validates, builds a Faktura from every field, then runs the
    ''' mode-specific action; any failed check shows a message and returns before anything is
    ''' written.
    ''' </summary>
    Friend Sub gautiFakturosDuomenisIsFormos()
        If Not validuojam() Then
            MessageBox.Show("Užpildykite visus privalomus laukelius!")
            Exit Sub
        End If
        Dim formosid As Integer
        ' A legal-entity recipient needs a code; without one, a Gavejai instance is shown and the
        ' save stops, while a private-person recipient may leave the code empty.
        If txtGKodas.Text = "" And Not checkGavejasFizinis.Checked Then
            Dim gv As New Gavejai
            gv.Show()
            Exit Sub
        End If

        Dim arKreditine As Boolean = checkKreditine.Checked

        Try
            ' A blank or non-numeric lblID yields 0 instead of aborting the save.
            formosid = Integer.Parse(lblID.Text)
        Catch ex As Exception
            formosid = 0
        End Try

        Dim gavejoPavadinimas As String = txtGPavadinimas.Text.Trim
        Dim gavejoKodas As String = txtGKodas.Text.Trim
        Dim gavejoPvmKodas As String = txtGPvm.Text.Trim
        Dim gavejoAdresas As String = txtGAdresas.Text.Trim
        Dim gavejoTelefonas As String = txtGTelefonas.Text.Trim
        Dim gavejoElPastas As String = txtGElpastas.Text.Trim
        Dim gavejoGavo As String = txtGGavo.Text.Trim
        Dim gavejoPareigos As String = txtGPareigos.Text.Trim
        Dim arGavejasFizinis As Boolean = checkGavejasFizinis.Checked
        Dim irasytiPirkeja As Boolean = False


        If CheckIssaugotiPirkejaIDb.Checked = True Then
            irasytiPirkeja = True
        End If

        ' For new invoices with auto numbering, this runs before txtFakturosNumeris is read below,
        ' so the number used is whatever the box holds after the call.
        If checkAutoNr.Checked = True And tabNaujas.Text = "Nauja" Then
            uzkrautiNumeriPagalSerija()
        End If

        Dim fakturosNumeris As String = txtFakturosNumeris.Text.Trim
        Dim fakturosSerija As String = cmbFakturosSerija.Text.Trim
        Dim fakturosPastabos As String = txtPastabos.Text.Trim
        Dim arPvmSaskaita As Boolean = checkPvmSaskaita.Checked

        Dim fakturaSusietaSuFakturosID As Integer
        'jei lblFakturos ID laukelis nesukurtas, tai į DB kuriant pirmą sąskaitą
        'jai susieti įrašomas nulis
        If lblFakturosID.Text = "" Then
            fakturaSusietaSuFakturosID = 0
        Else
            Try
                fakturaSusietaSuFakturosID = Integer.Parse(lblFakturosID.Text)
            Catch ex As Exception
                MessageBox.Show("Netikėta klaida konvertuojant fakturosID į Integer")
                Exit Sub
            End Try
        End If

        ' The culture stays lt-LT on this thread after the method returns, so later number
        ' formatting and parsing here use a comma as the decimal separator.
        Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
        Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.CreateSpecificCulture("lt-LT")

        'datos LT formatu
        Dim metai As Integer = dateFakturos.Value.Year
        Dim menuo As Integer = dateFakturos.Value.Month
        Dim diena As Integer = dateFakturos.Value.Day
        Dim dataMasyvas() As String

        'dienos ir menesiai su nuliais metodas
        dataMasyvas = Helper.padWithZero(menuo, diena)
        ' Year, then padWithZero's first element for the month and its second for the day, joined
        ' with hyphens.
        Dim fakturosData As String = metai.ToString & "-" & dataMasyvas(0) & "-" & dataMasyvas(1)

        Dim apmokejimoTerminas As String

        If checkNepausdintiApmTermino.Checked = False Then
            Dim metai1 As Integer = dateApmokejimo.Value.Year
            Dim menuo1 As Integer = dateApmokejimo.Value.Month
            Dim diena1 As Integer = dateApmokejimo.Value.Day
            'dienos ir menesiai su nuliais metodas
            dataMasyvas = Helper.padWithZero(menuo1, diena1)
            apmokejimoTerminas = metai1.ToString & "-" & dataMasyvas(0) & "-" & dataMasyvas(1)
        Else
            ' When the payment term is not to be printed, the Faktura gets Nothing instead of a
            ' date string.
            apmokejimoTerminas = Nothing
        End If

        Dim valiuta As String = txtValiuta.Text.Trim

        Dim pvmTarifoID As Integer
        ' A rate is required only when the company is a PVM payer and the invoice is a PVM
        ' invoice; in every other case pvmTarifoID keeps its default of 0.
        If CmbPvmIds.SelectedItem Is Nothing And EinamaImone.arPvmMoketojas And arPvmSaskaita Then
            MessageBox.Show("Pasirinkite PVM tarifą!")
            Exit Sub
        ElseIf EinamaImone.arPvmMoketojas Then
            If arPvmSaskaita Then
                pvmTarifoID = Integer.Parse(CmbPvmIds.SelectedItem.ToString)
                ' Remembers the chosen CmbPvmPasirinkimas index for later sessions, writing
                ' settings only when the index changed, so an unchanged choice causes no disk
                ' write.
                If My.Settings.paskutinisNaudotasPVM <> CmbPvmPasirinkimas.SelectedIndex Then
                    My.Settings.paskutinisNaudotasPVM = CmbPvmPasirinkimas.SelectedIndex
                    My.Settings.Save()
                    My.Settings.Reload()
                End If
            End If
        End If

        Dim tikslumas As Integer
        Try
            ' A non-numeric precision resets the combo to its first entry and aborts, because
            ' every rounding step below depends on this value.
            tikslumas = Integer.Parse(cmbTikslumas.Text)
        Catch ex As Exception
            cmbTikslumas.SelectedIndex = 0
            MessageBox.Show("Nepavyko apdoroti faktūros tikslumo reikšmės. " &
                            "Faktūros tikslumas turi būti skaičius!", "Klaida", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


        Dim nuolaida As Integer                         'ar faktūra turi nuolaidų?
        Dim nuolaidosProcentine As Integer              'ar faktūra turi procentinių nuolaidų
        Dim nuolaidosProcentineBendra As Integer        'ar pritaikoma procentinė nuolaida visai faktūrai
        Dim nuolaidosSumine As Integer                  'ar pritaikoma suminė nuolaida faktūrai?
        Dim nuolaidosSuma As Integer                    'kokio dydžio nuolaida 

        ' Index 0 is no discount, 1 is a per-line discount whose percentage flag comes from the
        ' checkbox, and 2 is one invoice-wide amount with its own percentage flag. Any other
        ' index, such as -1, leaves all five flags at 0.
        Select Case cmbNuolaida.SelectedIndex
            Case 0
                nuolaida = 0
                nuolaidosProcentine = 0
                nuolaidosProcentineBendra = 0
                nuolaidosSumine = 0
                nuolaidosSuma = 0
            Case 1
                nuolaida = 1
                If checkProcentineNuolaida.Checked = True Then
                    nuolaidosProcentine = 1
                Else
                    nuolaidosProcentine = 0
                End If
                nuolaidosProcentineBendra = 0
                nuolaidosSumine = 0
                nuolaidosSuma = 0
            Case 2
                nuolaida = 0
                nuolaidosProcentine = 0
                If checkProcentineNuolaida.Checked = True Then
                    nuolaidosProcentineBendra = 1
                Else
                    nuolaidosProcentineBendra = 0
                End If
                nuolaidosSumine = 1
                ' Only mode 2 stores an amount; the text goes through Helper.stringToIntegerForDB
                ' with 2 as its second argument.
                nuolaidosSuma = Helper.stringToIntegerForDB(txtNuolaidosDydis.Text, 2)
        End Select

        Dim apmoketa As Integer = 0
        If checkApmoketa.Checked = True Then
            apmoketa = 1
        Else
            apmoketa = 0
        End If

        Dim isankstine As Integer = 0
        Dim atvirkstinis As Integer = 0

        If checkIsankstine.Checked = True Then
            isankstine = 1
        Else
            isankstine = 0
        End If

        If checkAtvirkstinisPVM.Checked = True Then
            atvirkstinis = 1
        Else
            atvirkstinis = 0
        End If

        Dim faktura As Faktura
        ' The grid's row collection is passed as is, and KuriuosBankusSpausdinti() is evaluated at
        ' this point, so the Faktura gets the bank selection as it stands when saving.
        faktura = New Faktura(formosid, gavejoPavadinimas, gavejoKodas, gavejoPvmKodas, gavejoAdresas, gavejoTelefonas,
                              gavejoElPastas, gavejoGavo, gavejoPareigos, fakturosNumeris, fakturosSerija, fakturosData,
                              apmokejimoTerminas, valiuta, DataGridView2.Rows, arKreditine, fakturosPastabos, arGavejasFizinis,
                              nuolaida, nuolaidosProcentine, nuolaidosSumine, nuolaidosProcentineBendra, nuolaidosSuma, apmoketa, tikslumas,
                              isankstine, atvirkstinis, arPvmSaskaita, fakturaSusietaSuFakturosID, KuriuosBankusSpausdinti(), irasytiPirkeja,
                              pvmTarifoID, False, False)

        ' The mode checks run in sequence. A failed insert or update exits before the list
        ' reloads, so the user stays on the edit tab with the data intact. View mode exits after
        ' the PDF and leaves the tab unchanged.
        If tabNaujas.Text = "Nauja" Then
            'jei klaida įrašant į duomenų bazę
            If Not faktura.irasytiIDB Then
                MessageBox.Show("Klaida įrašant faktūrą į duomenų bazę!")
                Exit Sub
            End If
        End If

        If tabNaujas.Text = "Redaguoti" Then
            If Not faktura.atnaujinti() Then
                MessageBox.Show("Klaida įrašant faktūrą į duomenų bazę!")
                Exit Sub
            End If
        End If

        If tabNaujas.Text = "Peržiūrėti" Then
            faktura.generuotiPDF()
            Exit Sub
        End If

        ' Reached only after a successful insert or update: reloads the invoice list and returns
        ' to the first tab.
        uzkrautiFakturas()
        tabcontrolFakturos.SelectTab(0)

    End Sub

    ''' <summary>
    ''' Refreshes the error icons when focus leaves; e.Cancel is never set, so focus still moves on
    ''' and the result only matters in gautiFakturosDuomenisIsFormos.
    ''' </summary>
    Private Sub txtFakturosSerija_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        validuojam()
    End Sub

    ''' <summary>
    ''' Every check runs without stopping at the first failure, so all empty required fields show
    ''' their error icons at once, and fields that are now filled have their icons cleared.
    ''' </summary>
    Private Function validuojam() As Boolean
        Dim validuota As Boolean = True

        If cmbFakturosSerija.Text = "" Then
            Me.ErrorProvider1.SetError(cmbFakturosSerija, "Nurodykite faktūros seriją!")
            validuota = False
        Else
            Me.ErrorProvider1.SetError(cmbFakturosSerija, "")
        End If

        If txtFakturosNumeris.Text.Trim = "" Then
            Me.ErrorProvider1.SetError(txtFakturosNumeris, "Nurodykite faktūros numerį!")
            validuota = False
        Else
            Me.ErrorProvider1.SetError(txtFakturosNumeris, "")
        End If

        If txtValiuta.Text.Trim = "" Then
            Me.ErrorProvider1.SetError(txtValiuta, "Nurodykite pvm procentą!")
            validuota = False
        Else
            Me.ErrorProvider1.SetError(txtValiuta, "")
        End If

        Return validuota
    End Function

    Private Sub txtFakturosNumeris_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        validuojam()
    End Sub


    Private Sub txtValiuta_Validating(sender As Object, e As CancelEventArgs) Handles txtValiuta.Validating
        validuojam()
    End Sub

    ''' <summary>
    ''' Shows or hides the discount controls for the chosen mode and adds or removes the two
    ''' per-line discount columns as a pair, then recalculates every row and the totals.
    ''' </summary>
    Private Sub cmbNuolaida_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNuolaida.SelectedIndexChanged
        ' Falls back to 2 decimals when cmbTikslumas is not numeric.
        Dim tikslumas As Integer = 2
        Try
            tikslumas = Integer.Parse(cmbTikslumas.Text)
        Catch ex As Exception
        End Try

        If cmbNuolaida.SelectedIndex = 0 Then
            checkProcentineNuolaida.Visible = False
            txtNuolaidosDydis.Text = ""
            txtNuolaidosDydis.Visible = False
            lblNuolaidosDydis.Visible = False

            ' Both columns are always added and removed together, so checking colNuolaida alone is
            ' enough to decide for both.
            If DataGridView2.Columns.Contains("colNuolaida") Then
                DataGridView2.Columns.Remove("colNuolaida")
                DataGridView2.Columns.Remove("colSumaSuNuolaida")
            End If
        End If

        If cmbNuolaida.SelectedIndex = 1 Then
            checkProcentineNuolaida.Visible = True
            txtNuolaidosDydis.Text = ""
            txtNuolaidosDydis.Visible = False
            lblNuolaidosDydis.Visible = False

            If Not (DataGridView2.Columns.Contains("colNuolaida")) Then
                ' For Mono's grid: the row for new entries, when current, would not get the new cells.
                DataGridView2.CurrentCell = Nothing
                DataGridView2.Columns.Add("colNuolaida", "Nuolaida")
                DataGridView2.Columns.Item("colNuolaida").DefaultCellStyle.Alignment =
                 DataGridViewContentAlignment.MiddleRight
                ' The empty-cell text follows the precision, for example "0,00" when tikslumas is
                ' 2, matching the "N" format set below.
                DataGridView2.Columns.Item("colNuolaida").DefaultCellStyle.NullValue = "0," &
                    String.Join("", Enumerable.Repeat("0", tikslumas))
                DataGridView2.Columns.Item("colNuolaida").Width = 75
                DataGridView2.Columns.Item("colNuolaida").DefaultCellStyle.Format = "N" & tikslumas.ToString
                DataGridView2.Columns.Add("colSumaSuNuolaida", "Suma su nuol.")
                DataGridView2.Columns.Item("colSumaSuNuolaida").DefaultCellStyle.Alignment =
                DataGridViewContentAlignment.MiddleRight
                DataGridView2.Columns.Item("colSumaSuNuolaida").Width = 75
                DataGridView2.Columns.Item("colSumaSuNuolaida").DefaultCellStyle.Format = "N" & tikslumas.ToString
                DataGridView2.Columns.Item("colSumaSuNuolaida").DefaultCellStyle.NullValue = "0," &
                    String.Join("", Enumerable.Repeat("0", tikslumas))
                ' The two extra columns need more room, so a form narrower than 930 pixels is
                ' widened to 1050.
                If Me.Width < 930 Then
                    Me.Width = 1050
                End If
            End If
        End If

        If cmbNuolaida.SelectedIndex = 2 Then
            checkProcentineNuolaida.Visible = True
            txtNuolaidosDydis.Visible = True
            ' The invoice-wide amount starts at "0" so later parsing of the box has a number to
            ' work with.
            txtNuolaidosDydis.Text = "0"
            lblNuolaidosDydis.Visible = True

            If DataGridView2.Columns.Contains("colNuolaida") Then
                DataGridView2.Columns.Remove("colNuolaida")
                DataGridView2.Columns.Remove("colSumaSuNuolaida")
            End If
        End If

        paskaiciuotiDataGridSumas(Nothing)
        uzkrautiSumas()
    End Sub

    ''' <summary>
    ''' With a cell event, only that event's row is recalculated; with Nothing, every row except the
    ''' new-entry row is. Each row's colSuma, and colSumaSuNuolaida when the discount columns exist,
    ''' are recalculated.
    ''' </summary>
    Private Sub paskaiciuotiDataGridSumas(Optional ByRef eilute As DataGridViewCellEventArgs = Nothing)
        Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
        Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.CreateSpecificCulture("lt-LT")

        Dim kaina As String = ""
        Dim kiekis As String = ""
        Dim nuolaida As String = ""

        Dim tikslumas As Integer = 2
        Try
            tikslumas = Integer.Parse(cmbTikslumas.Text)
        Catch ex As Exception
        End Try

        If eilute IsNot Nothing Then
            Dim row As DataGridViewRow
            row = Me.DataGridView2.Rows(eilute.RowIndex)
            ' When colNuolaida is absent, reading it throws and the exception is swallowed; kaina
            ' and kiekis are already set by then, and nuolaida is used only when that column
            ' exists.
            Try
                If Not IsNothing(row.Cells("colKaina").Value) Then
                    ' Dots become commas so that both "12.5" and "12,5" parse as 12.5 under the
                    ' lt-LT culture set above.
                    kaina = Replace(row.Cells("colKaina").Value.ToString, ".", ",")
                Else
                    kaina = "0"
                End If
                If Not IsNothing(row.Cells("colKiekis").Value) Then
                    kiekis = Replace(row.Cells("colKiekis").Value.ToString, ".", ",")
                Else
                    kiekis = "0"
                End If
                If Not IsNothing(row.Cells("colNuolaida").Value) Then
                    nuolaida = Replace(row.Cells("colNuolaida").Value.ToString, ".", ",")
                Else
                    nuolaida = "0"
                End If
            Catch ex As Exception
            End Try

            Dim kainaD As Decimal
            ' A failed parse leaves 0. Each input is rounded before multiplying and the product is
            ' rounded again: with tikslumas 2, a price of 1,005 becomes 1,01 and a quantity of 3
            ' gives 3,03, not 3,015 rounded to 3,02.
            Decimal.TryParse(kaina, kainaD)
            kainaD = Math.Round(kainaD, tikslumas, MidpointRounding.AwayFromZero)

            Dim kiekisD As Decimal
            Decimal.TryParse(kiekis, kiekisD)
            kiekisD = Math.Round(kiekisD, tikslumas, MidpointRounding.AwayFromZero)

            Dim nuolaidaD As Decimal
            Decimal.TryParse(nuolaida, nuolaidaD)
            nuolaidaD = Math.Round(nuolaidaD, tikslumas, MidpointRounding.AwayFromZero)

            Dim sumaD As Decimal
            sumaD = kainaD * kiekisD
            sumaD = Math.Round(sumaD, tikslumas, MidpointRounding.AwayFromZero)

            row.Cells("colSuma").Value = sumaD

            If DataGridView2.Columns.Contains("colNuolaida") Then
                If checkProcentineNuolaida.Checked Then
                    ' A percentage discount is taken from the line sum, so a sum of 200 with a
                    ' discount of 15 gives 170; without the percentage flag, the same values give
                    ' 185.
                    row.Cells("colSumaSuNuolaida").Value =
                        (Math.Round(sumaD - ((sumaD * nuolaidaD) / 100), tikslumas, MidpointRounding.AwayFromZero))
                Else
                    row.Cells("colSumaSuNuolaida").Value = sumaD - nuolaidaD
                End If
            End If
        Else
            For Each r As DataGridViewRow In Me.DataGridView2.Rows
                ' The new-entry row is skipped so that writing sums into it does not start a new
                ' line.
                If Not (r.IsNewRow) Then
                    Try
                        If r.Cells.Item("colKaina").Value IsNot Nothing Then
                            kaina = Replace(r.Cells.Item("colKaina").Value.ToString, ".", ",")
                        Else
                            kaina = "0"
                        End If
                        If r.Cells.Item("colKiekis").Value IsNot Nothing Then
                            kiekis = Replace(r.Cells.Item("colKiekis").Value.ToString, ".", ",")
                        Else
                            kiekis = "0"
                        End If
                        If r.Cells.Item("colNuolaida").Value IsNot Nothing Then
                            nuolaida = Replace(r.Cells.Item("colNuolaida").Value.ToString, ".", ",")
                        Else
                            nuolaida = "0"
                        End If
                    Catch ex As Exception
                    End Try

                    Dim kainaD As Decimal
                    Decimal.TryParse(kaina, kainaD)
                    kainaD = Math.Round(kainaD, tikslumas, MidpointRounding.AwayFromZero)

                    Dim kiekisD As Decimal
                    Decimal.TryParse(kiekis, kiekisD)
                    kiekisD = Math.Round(kiekisD, tikslumas, MidpointRounding.AwayFromZero)

                    Dim nuolaidaD As Decimal
                    Decimal.TryParse(nuolaida, nuolaidaD)
                    nuolaidaD = Math.Round(nuolaidaD, tikslumas, MidpointRounding.AwayFromZero)

                    Dim sumaD As Decimal
                    sumaD = kainaD * kiekisD
                    sumaD = Math.Round(sumaD, tikslumas, MidpointRounding.AwayFromZero)

                    r.Cells.Item("colSuma").Value = sumaD

                    If DataGridView2.Columns.Contains("colNuolaida") Then
                        If checkProcentineNuolaida.Checked Then
                            r.Cells.Item("colSumaSuNuolaida").Value =
                        (Math.Round(sumaD - ((sumaD * nuolaidaD) / 100), tikslumas, MidpointRounding.AwayFromZero))
                        Else
                            r.Cells.Item("colSumaSuNuolaida").Value = sumaD - nuolaidaD
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads the invoice ID from the first selected row of DataGridView1: it is in column 8 when
    ''' the company is a PVM payer and in column 6 otherwise. With no row selected, the indexer
    ''' throws ArgumentOutOfRangeException, which perduotiEilute catches.
    ''' </summary>
    Private Function GautiPasirinktosEilutesFakturosID() As String

        Dim fakturosID As String
        Dim pasirinktaEilute As Integer = DataGridView1.SelectedRows(0).Index

        If EinamaImone.arPvmMoketojas Then
            fakturosID = DataGridView1.Item(8, pasirinktaEilute).Value.ToString
        Else
            fakturosID = DataGridView1.Item(6, pasirinktaEilute).Value.ToString
        End If

        Return fakturosID
    End Function

    ''' <summary>
    ''' Recalculates only the edited row and then refreshes the totals.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        paskaiciuotiDataGridSumas(e)
        uzkrautiSumas()
    End Sub

#End Region

#Region "Perziuros Kontekstinis Meniu"

    ''' <summary>
    ''' arRedagavimui chooses the edit tab; otherwise the row opens read-only in view mode. False
    ''' after a message, when no row was passed.
    ''' </summary>
    Private Function perduotiEilute(Optional arRedagavimui As Boolean = False) As Boolean
        ' ArgumentOutOfRangeException from GautiPasirinktosEilutesFakturosID means no row is
        ' selected; any other failure from loading the tab gets a generic message.
        Try
            Dim fakturosID = GautiPasirinktosEilutesFakturosID()

            If arRedagavimui Then
                uzkrautiTabRedagavimui(fakturosID)
            Else
                uzkrautiTabPerziurai(fakturosID)
            End If
            Return True
        Catch ex As ArgumentOutOfRangeException
            MessageBox.Show("Nepasirinkta nei viena eilutė!")
        Catch ex As Exception
            MessageBox.Show("Nenumatyta klaida!")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Loads the selected invoice by ID, then its recipient using the ID in fakturosDuom(3), and
    ''' copies recipient fields, series, number, dates, currency and the detail rows into locals.
    ''' Index 7 of the recipient data is not read.
    ''' </summary>
    Private Sub GeneruotiPDF()

        Dim fakturosID = GautiPasirinktosEilutesFakturosID()

        Dim fakturosObj As New Faktura()
        Dim fakturosDuom = Faktura.gautiFakturaPagalID(fakturosID)

        Dim gavejoObj As New Gavejas()
        Dim gavejoDuom = gavejoObj.gautiGavejaPagalID(fakturosDuom(3))

        Dim gavejoPavadinimas As String = gavejoDuom(0).ToString
        Dim gavejoKodas As String = gavejoDuom(1).ToString
        Dim gavejoPvm As String = gavejoDuom(2).ToString
        Dim gavejoAdresas As String = gavejoDuom(3).ToString
        Dim gavejoTelefonas As String = gavejoDuom(4).ToString
        Dim gavejoElPastas As String = gavejoDuom(5).ToString
        Dim gavejoGavo As String = gavejoDuom(6).ToString
        Dim gavejoPareigos As String = gavejoDuom(8).ToString
        Dim fizinisGavejas As String = gavejoDuom(9).ToString

        Dim serija = fakturosDuom(2).ToString
        Dim numeris = fakturosDuom(1).ToString
        Dim data = fakturosDuom(4).ToString
        Dim apmokejimoData = fakturosDuom(5).ToString
        Dim valiuta = fakturosDuom(12).ToString

        ' The details are looked up by fakturosDuom(0), and the rows of the first table are copied
        ' into detalizacijosEilutes.
        Dim fakturosDetalizacija As DataSet = fakturosObj.gautiFakturosDetalizacijaPagalID(fakturosDuom(0).ToString)
        Dim detalizacijosEilutes As New List(Of DataRow)

        For Each row As DataRow In fakturosDetalizacija.Tables(0).Rows
            detalizacijosEilutes.Add(row)
        Next

    End Sub
    Private Sub btnRedaguoti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedaguoti.Click
        perduotiEilute(True)
    End Sub
    Private Sub btnPerziureti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPerziureti.Click
        ' Opens the view menu with its top-left corner at the button's bottom-left corner, so it
        ' drops down directly below the button.
        perziurosKontekstinisMeniu.Show(btnPerziureti, 0, btnPerziureti.Height)
    End Sub

#End Region

    ''' <summary>
    ''' Switches to the invoice tab in view mode, fills it from the database and locks input.
    ''' Setting AutoCheck to False keeps the checkboxes showing their stored state while ignoring
    ''' user clicks.
    ''' </summary>
    Friend Sub uzkrautiTabPerziurai(pasirinktosEilutesID As String)

        tabcontrolFakturos.SelectTab(1)
        tabNaujas.Text = "Peržiūrėti"
        btnIrasytiFaktura.Text = "Generuoti PDF"
        ' The PVM rate list is loaded before uzpildytiFakturosDuomenimis fills the form.
        UzkrautiPvmTarifuSarasa()
        uzpildytiFakturosDuomenimis(pasirinktosEilutesID)
        uzkrautiSumas()

        cmbFakturosSerija.Enabled = False
        checkAutoNr.Enabled = False
        dateFakturos.Enabled = False
        dateApmokejimo.Enabled = False
        checkKreditine.AutoCheck = False
        txtValiuta.ReadOnly = True
        CmbPvmPasirinkimas.Enabled = False
        cmbNuolaida.Enabled = False
        checkProcentineNuolaida.AutoCheck = False
        txtNuolaidosDydis.ReadOnly = True
        DataGridView2.ReadOnly = True
        btnPasirinktiGaveja.Enabled = False
        disableEnableGavejoLaukeliai(False)


        cmbTikslumas.Refresh()
        cmbTikslumas.CausesValidation = True
        cmbTikslumas.Enabled = False
        checkApmoketa.AutoCheck = False
        checkAtvirkstinisPVM.AutoCheck = False
        checkIsankstine.AutoCheck = False

        ' Runs last, so its non-PVM-payer adjustments are applied after all the locking above.
        If EinamaImone.arPvmMoketojas = False Then nePvmMoketojasNustatymai()


    End Sub

    ''' <summary>
    ''' Switches to the invoice tab in edit mode, fills it with the same loading steps as view mode,
    ''' then unlocks the fields that view mode locks.
    ''' </summary>
    Friend Sub uzkrautiTabRedagavimui(pasirinktosEilutesID As String)

        tabcontrolFakturos.SelectTab(1)

        tabNaujas.Text = "Redaguoti"
        btnIrasytiFaktura.Text = "Atnaujinti"

        UzkrautiPvmTarifuSarasa()
        uzpildytiFakturosDuomenimis(pasirinktosEilutesID)
        uzkrautiSumas()

        cmbFakturosSerija.Enabled = True
        dateFakturos.Enabled = True
        dateApmokejimo.Enabled = True
        checkKreditine.AutoCheck = True
        txtValiuta.ReadOnly = False
        CmbPvmPasirinkimas.Enabled = True
        cmbNuolaida.Enabled = True
        checkProcentineNuolaida.AutoCheck = True
        txtNuolaidosDydis.ReadOnly = False
        DataGridView2.ReadOnly = False
        ' Runs after CmbPvmPasirinkimas is enabled above, so its non-PVM-payer adjustments are
        ' applied on top of that enabling.
        If EinamaImone.arPvmMoketojas = False Then nePvmMoketojasNustatymai()
        btnPasirinktiGaveja.Enabled = True
        disableEnableGavejoLaukeliai(True)


        cmbTikslumas.Refresh()
        cmbTikslumas.CausesValidation = True
        cmbTikslumas.Enabled = True
        checkAtvirkstinisPVM.AutoCheck = True
        checkIsankstine.AutoCheck = True
        checkApmoketa.AutoCheck = True

    End Sub

    ''' <summary>
    ''' Puts the tab back into new-invoice mode with today's dates and payment unmarked. Clearing
    ''' lblFakturosID makes the next save store 0 as the linked invoice ID.
    ''' </summary>
    Friend Sub uzkrautiTabPagalEsama()
        tabNaujas.Text = "Nauja"
        btnIrasytiFaktura.Text = "Įrašyti"
        dateFakturos.Value = Today
        dateApmokejimo.Value = Today
        checkApmoketa.Checked = False
        lblFakturosID.Text = ""
    End Sub

End Class
