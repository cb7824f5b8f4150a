''' <summary>
''' Form for entering a new company or sole trader: its code, name, address, contacts, signatory,
''' VAT status, how it is referred to in Lithuanian and English, and a grid of bank accounts. The
''' Validating handlers on key fields, the person checkbox and the OK button all run validuojam,
''' which reports errors through ErrorProvider1 and also fills in defaults. The Lithuanian and
''' English combo pairs mirror each other's selected index, and the code-type index also drives the
''' natural-person checkbox, whose handler relabels the form. On OK, after validation and an
''' optional VAT confirmation, the values and bank rows go to Sql.SukurtiLentelesImonei, and the
''' form closes only if that returns True.
''' </summary>
Public Class NaujaImone

#Region "Uzdarome forma"
    ''' <summary>
    ''' Cancel closes the form without saving anything.
    ''' </summary>
    Private Sub btnAtsaukti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtsaukti.Click
        Me.Close()

    End Sub

#End Region

    Private Sub txtKodas_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtKodas.Validating
        validuojam()
    End Sub

    ''' <summary>
    ''' Returns True only when the code and name are filled and every non-new bank row has an
    ''' account number. It also has side effects: blank combos are reset to their default indices,
    ''' and if no row is marked primary, the first row becomes primary. The Validating handlers
    ''' ignore the result and never cancel focus, so errors show as soon as a field is left without
    ''' trapping the user there.
    ''' </summary>
    Private Function validuojam() As Boolean
        ' ok starts True and each failed check clears it, so all fields are checked and every
        ' error icon is updated in one pass rather than stopping at the first failure.
        Dim ok As Boolean = True
        ' KODAS
        If txtKodas.Text.Trim = "" Then
            If checkArFizinis.Checked Then
                ErrorProvider1.SetError(txtKodas, "Nurodykite asmens kodą!")
            Else
                ErrorProvider1.SetError(txtKodas, "Nurodykite įmonės kodą!")
            End If
            ok = False
        ElseIf txtKodas.Text.IndexOf(",") <> -1 Then
            ErrorProvider1.SetError(txtKodas, "Kode negali būti kablelių!")
            ok = False
        Else
            ' Setting an empty message clears the icon left by an earlier failure.
            ErrorProvider1.SetError(txtKodas, "")
        End If

        ' PAVADINIMAS
        If txtPavadinimas.Text.Trim = "" Then
            If checkArFizinis.Checked Then
                ErrorProvider1.SetError(txtPavadinimas, "Nurodykite asmens vardą ir pavardę!")
            Else
                ErrorProvider1.SetError(txtPavadinimas, "Nurodykite įmonės pavadinimą!")
            End If
            ok = False
        Else
            ErrorProvider1.SetError(txtPavadinimas, "")
        End If


        ' KAIP VADINTI GALI BUTI TUSCIAS
        If cmbKaipVadintiLT.Text.Trim = "" Then
            cmbKaipVadintiLT.SelectedIndex = 0
        End If

        If cmbKaipVadintiEN.Text.Trim = "" Then
            cmbKaipVadintiEN.SelectedIndex = 0
        End If


        ' KAS YRA KODAS GALI BUTI TUSTIS
        If cmbKodasLT.Text.Trim = "" Then
            ' Index 4 is the same default set on load, so an emptied code-type box returns to its
            ' starting choice.
            cmbKodasLT.SelectedIndex = 4
        End If

        If cmbKodasEN.Text.Trim = "" Then
            cmbKodasEN.SelectedIndex = 4
        End If

        ' Counts rows whose primary flag is True; only the zero case is acted on below.
        Dim pagrindineSkaiciukas As Integer = 0

        For Each row As DataGridViewRow In datagridBankai.Rows
            ' The new-row placeholder at the bottom of the grid is skipped, so an untouched blank
            ' line is not reported as missing an account.
            If Not row.IsNewRow Then

                If row.Cells("colSaskaita").Value Is Nothing OrElse String.IsNullOrEmpty(row.Cells("colSaskaita").Value.ToString.Trim) Then
                    ErrorProvider1.SetError(datagridBankai, "Banko sąskaitos numeris yra privalomas laukelis!")
                    ok = False
                End If

                If row.Cells("colPagrindine").Value = True Then
                    pagrindineSkaiciukas += 1
                End If

            End If


        Next

        If pagrindineSkaiciukas = 0 Then
            ' When the grid holds only the placeholder row, there is no real row to mark as
            ' primary.
            If Not datagridBankai.Rows(0).IsNewRow Then
                datagridBankai.Rows(0).Cells("colPagrindine").Value = True
            End If
        End If


        Return ok
    End Function

    Private Sub btnGerai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerai.Click

        If Not validuojam() Then
            MessageBox.Show("Užpildykite visus privalomus laukelius!")
            Exit Sub
        End If

        ' Trimmed once here so the blank check and the value sent on agree.
        Dim pvmKodas As String = txtPvmKodas.Text.Trim

        ' A VAT payer with no VAT code is allowed, but only after the user answers Yes; answering
        ' No leaves the form open for editing.
        If Not CheckNePvmMoketojas.Checked And pvmKodas = "" Then
            Dim kasKurta As String
            If checkArFizinis.Checked Then
                kasKurta = "sukurtas verslininkas"
            Else
                kasKurta = "sukurta įmonė"
            End If
            If MessageBox.Show("Bus sukurta " & kasKurta & " PVM mokėtojas su nenurodytu PVM kodu. Ar tikrai norite tęsti?", "Patvirtinkite", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        ElseIf CheckNePvmMoketojas.Checked Then
            ' For non-payers the code is passed as Nothing rather than an empty string.
            pvmKodas = Nothing
        End If

        Dim kodas As String = txtKodas.Text.Trim

        ' The grid rows themselves are passed, so the callee reads the bank accounts; on failure
        ' the form stays open with the entered data intact.
        If Not Sql.SukurtiLentelesImonei(txtPavadinimas.Text.Trim, kodas, pvmKodas, txtAdresas.Text.Trim, txtTelefonas.Text.Trim, txtElPastas.Text.Trim, checkArFizinis.Checked, txtPasirasantysis.Text.Trim, txtPasirasanciojoPareigos.Text.Trim, cmbKaipVadintiLT.Text.Trim, cmbKodasLT.Text.Trim, cmbKodasEN.Text.Trim, datagridBankai.Rows) Then
            MessageBox.Show("Klaida inicializuojant naujos įmonės lenteles!")
            Exit Sub
        End If
        Me.Close()

    End Sub

    Private Sub txtPavadinimas_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPavadinimas.Validating
        validuojam()
    End Sub

    ''' <summary>
    ''' Switching between person and company relabels the fields and the window title, and moves the
    ''' code-type choice to one that fits.
    ''' </summary>
    Private Sub checkArFizinis_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkArFizinis.CheckStateChanged
        If checkArFizinis.Checked Then


            Label2.Text = "Vardas Pavardė"
            Label12.Text = "Asmuo yra (lietuvių kalba)"
            Label14.Text = "Asmuo yra (anglų kalba)"
            GroupBox1.Text = "Naujas verslininkas"
            Me.Text = "Sukurti naują verslininką"

            ' Only the untouched default 4 is swapped to 1; a type the user already picked is
            ' kept.
            If cmbKodasLT.SelectedIndex = 4 Then cmbKodasLT.SelectedIndex = 1

        Else
            Label2.Text = "Pavadinimas"
            Label12.Text = "Įmonė yra (lietuvių kalba)"
            Label14.Text = "Įmonė yra (anglų kalba)"
            GroupBox1.Text = "Nauja įmonė"
            Me.Text = "Sukurti naują įmonę"

            ' A company does not keep a natural person's code type (1, 2 or 5); a generic one (0 or
            ' 3) stays.
            If Not (cmbKodasLT.SelectedIndex = 0 Or cmbKodasLT.SelectedIndex = 3) Then
                cmbKodasLT.SelectedIndex = 4
            End If


            ' Rechecks after unticking, so missing-field messages switch to their company wording.
            validuojam()
        End If

    End Sub


    ''' <summary>
    ''' Sets the starting indices; each assignment also triggers the SelectedIndexChanged mirroring,
    ''' so the LT and EN boxes begin aligned.
    ''' </summary>
    Private Sub NaujaImone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbKaipVadintiLT.SelectedIndex = 0


        cmbKaipVadintiEN.SelectedIndex = 0
        ' einamas kodas
        cmbKodasLT.SelectedIndex = 4
        '  einamas kodas
        cmbKodasEN.SelectedIndex = 4
    End Sub

    Private Sub cmbKaipVadintiLT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbKaipVadintiLT.Validating
        validuojam()
    End Sub

    Private Sub cmbKodasLT_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKodasLT.SelectedIndexChanged
        ' Setting EN fires its own handler, which sets LT back to the same index; since that value
        ' is unchanged, no further event fires and the pair does not loop.
        cmbKodasEN.SelectedIndex = cmbKodasLT.SelectedIndex

        ' Example: choosing index 2 ticks the person box, whose handler relabels the form.
        ' Choosing 4 unticks it if it was ticked, and that handler keeps 4 and revalidates.
        ' Choosing 0 or 3 leaves the box as it was.
        If Not (cmbKodasEN.SelectedIndex = 0 Or cmbKodasEN.SelectedIndex = 3) Then
            If cmbKodasEN.SelectedIndex = 1 Or
                cmbKodasEN.SelectedIndex = 2 Or
                cmbKodasEN.SelectedIndex = 5 Then
                checkArFizinis.Checked = True
            Else
                checkArFizinis.Checked = False
            End If
        End If

    End Sub

    Private Sub cmbKodasLT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbKodasLT.Validating
        validuojam()
    End Sub
    Private Sub cmbKodasEN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbKodasEN.Validating
        validuojam()
    End Sub

    Private Sub cmbKodasEN_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKodasEN.SelectedIndexChanged
        cmbKodasLT.SelectedIndex = cmbKodasEN.SelectedIndex
    End Sub

    Private Sub cmbKaipVadintiLT_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKaipVadintiLT.SelectedIndexChanged
        cmbKaipVadintiEN.SelectedIndex = cmbKaipVadintiLT.SelectedIndex

    End Sub

    Private Sub cmbKaipVadintiEN_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKaipVadintiEN.SelectedIndexChanged
        cmbKaipVadintiLT.SelectedIndex = cmbKaipVadintiEN.SelectedIndex
    End Sub

    ''' <summary>
    ''' Ticking non-payer empties and locks the VAT code box; unticking unlocks it but does not
    ''' restore the old text.
    ''' </summary>
    Private Sub CheckNePvmMoketojas_CheckStateChanged(sender As Object, e As EventArgs) Handles CheckNePvmMoketojas.CheckStateChanged
        If CheckNePvmMoketojas.Checked Then
            txtPvmKodas.Text = ""
            txtPvmKodas.Enabled = False
        Else
            txtPvmKodas.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Marks the account cell itself when the row being left has no account, adding a per-cell icon
    ''' alongside the grid-wide one from validuojam; the edit is not cancelled.
    ''' </summary>
    Private Sub datagridBankai_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles datagridBankai.RowValidating
        If Not datagridBankai.CurrentRow.IsNewRow Then

            If String.IsNullOrEmpty(datagridBankai.CurrentRow.Cells("colSaskaita").FormattedValue.ToString.Trim) Then
                datagridBankai.CurrentRow.Cells("colSaskaita").ErrorText = "Banko sąskaita negali būti tuščia!"
            Else
                datagridBankai.CurrentRow.Cells("colSaskaita").ErrorText = ""
            End If

        End If
    End Sub
End Class
