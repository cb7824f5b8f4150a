Imports MigraDocCore.DocumentObjectModel.Tables
Imports MigraDocCore.Rendering
Imports MigraDocCore.DocumentObjectModel
Imports System.Data.SQLite
Imports System.Threading

Public Class Faktura
    Dim pirkejas As String
    Dim saskaitosData As Int32
    Dim apmokejimoData As Int32
    ''' <summary>
    ''' Boolean, though the constructor receives an Int32; VB's implicit conversion makes any
    ''' nonzero argument True, and both save methods write the flag back to the arapmoketa column.
    ''' </summary>
    Dim arApmoketa As Boolean
    Dim detalizacija As String
    ''' <summary>
    ''' sumaBePVM, pvmSuma and sumaSuPVM are set by atnaujinti and irasytiIDB just before writing:
    ''' cent-rounded amounts multiplied by 10^fakturosTikslumas, so 175.00 at precision 2 is stored
    ''' as 17500.
    ''' </summary>
    Dim sumaBePVM As Integer
    Dim pvmSuma As Integer
    Dim sumaSuPVM As Integer
    ''' <summary>
    ''' For a credit invoice the PDF puts a prefix before the title, a literal minus before the net,
    ''' VAT and gross, and "Minus " before the sum in words.
    ''' </summary>
    Dim arKreditine As Boolean
    ''' <summary>
    ''' Rate in percent, e.g. 21 for 21 %. It comes from Pvm.GautiPasirinktaTarifa when pvmID is
    ''' nonzero and is 0 otherwise, so with no rate every VAT figure works out to zero.
    ''' </summary>
    Dim pvmProcentas As Decimal
    Dim valiuta As String
    ''' <summary>
    ''' Recipient row id; 0 means no linked recipient. irasytiIDB replaces it with the new row's id
    ''' when it inserts the recipient itself.
    ''' </summary>
    Dim gID As Integer
    Dim gPavadinimas As String
    Dim gKodas As String
    Dim gPVMkodas As String
    Dim gAdresas As String
    Dim gBankas As String
    Dim gBankoKodas As String
    Dim gBankoSaskaita As String
    Dim gTelefonas As String
    Dim gElPastas As String
    Dim gSaskaitosGavejas As String
    Dim gSaskaitosGavejoPareigos As String
    Dim fakturosNumeris As String
    Dim fakturosSerija As String
    ''' <summary>
    ''' Dates are kept as text and written to the database and the PDF unchanged;
    ''' apmokejimoDataString may be Nothing, which hides the pay-by row in the PDF.
    ''' </summary>
    Dim fakturosDataString As String
    Dim apmokejimoDataString As String
    ''' <summary>
    ''' Grid rows the invoice is built from. The loops over them skip the grid's new-row
    ''' placeholder, and a row with exactly 7 cells is read as having discount and
    ''' sum-after-discount columns; any other count is read as having none.
    ''' </summary>
    Dim rows As DataGridViewRowCollection
    Dim pastabos As String
    Dim arFizinisGavejas As Boolean
    Dim arNuolaidaDetalizacijoje As Int32
    ''' <summary>
    ''' arProcentineDetalNuolaida = 1 makes row discounts percentages and 0 makes them amounts;
    ''' arNuolaidaFakturai and arProcentineFakturNuolaida do the same for the invoice-level
    ''' discount.
    ''' </summary>
    Dim arProcentineDetalNuolaida As Int32
    Dim arNuolaidaFakturai As Int32
    Dim arProcentineFakturNuolaida As Int32
    ''' <summary>
    ''' Invoice-level discount as an integer in hundredths: 1250 means 12.50 in currency or 12.50 %,
    ''' depending on arProcentineFakturNuolaida, whatever fakturosTikslumas is.
    ''' </summary>
    Dim fakturosNuolaida As Int32
    ''' <summary>
    ''' Number of decimals for row values. Grid text is scaled to integers by 10 to this power for
    ''' storage, and price and sum cells in the PDF show this many decimals.
    ''' </summary>
    Dim fakturosTikslumas As Int32
    ''' <summary>
    ''' Nonzero marks a prepayment invoice, whose PDF title comes from
    ''' My.Settings.isankstinesSaskPav instead of the normal title.
    ''' </summary>
    Dim arIsankstine As Int32
    ''' <summary>
    ''' VAT invoice flag. In the PDF it decides whether the seller's VAT code and the VAT rows are
    ''' printed; the save methods store it but compute VAT from EinamaImone.arPvmMoketojas.
    ''' </summary>
    Dim arPvmSf As Boolean
    ''' <summary>
    ''' Row id of the invoice. atnaujinti updates the invoice and relinks its detail rows by it;
    ''' irasytiIDB overwrites it with the id returned by the insert.
    ''' </summary>
    Dim fakturosID As Int32
    ''' <summary>
    ''' Selection handed to Bankas.GautiBankuRekvizitus to choose the bank rows printed in the
    ''' payment section of the PDF.
    ''' </summary>
    Dim kuriuosBankusSpausdinti As ArrayList
    ''' <summary>
    ''' When True, irasytiIDB first inserts the recipient into the recipients table and links the
    ''' invoice to the new row; when False, it copies the recipient's details into the invoice row
    ''' itself.
    ''' </summary>
    Dim irasytiGaveja As Boolean
    ''' <summary>
    ''' VAT rate id; 0 means none, which both save methods write as NULL and which leaves
    ''' pvmProcentas at 0.
    ''' </summary>
    Dim pvmID As Int32
    ''' <summary>
    ''' When 1, the PDF adds an amount-to-pay row that repeats the net and can print the note text
    ''' kept in My.Settings.atvirkstinioPVMPastaba.
    ''' </summary>
    Dim arAtvirkstinisPvm As Int32

    ''' <summary>
    ''' gID arrives as a string and is converted to the Integer field on assignment, so it must be
    ''' numeric text. The VAT rate is looked up once, here, so later changes to the rate table do
    ''' not reach this object.
    ''' </summary>
    Public Sub New(gID As String, gPavadinimas As String, gKodas As String, gPVMkodas As String, gAdresas As String, gTelefonas As String, gElPastas As String, gSaskaitosGavejas As String, gSaskaitosGavejoPareigos As String, fakturosNumeris As String, fakturosSerija As String, fakturosDataString As String, apmokejimoDataString As String, valiuta As String, rows As DataGridViewRowCollection, arKreditine As Boolean, pastabos As String, arFizinisGavejas As Boolean, arNuolaidaDetalizacijoje As Int32, arProcentineDetalNuolaida As Int32, arNuolaidaFakturai As Int32, arProcentineFakturNuolaida As Int32, fakturosNuolaida As Int32, arApmoketa As Int32, fakturosTikslumas As Int32, arIsankstine As Int32, arAtvirkstinisPvm As Int32, arPvmSf As Boolean, fakturosID As Int32, kuriuosBankusSpausdinti As ArrayList, irasytiGaveja As Boolean, pvmID As Int32, Optional spausdintiNePvmFaktura As Boolean = False, Optional arKonvertuotiIpvmSf As Boolean = False)
        'konstruktorius, kurio pagalba sukonfiguruojama faktūra
        Me.gID = gID
        Me.gPavadinimas = gPavadinimas
        Me.gKodas = gKodas
        Me.gPVMkodas = gPVMkodas
        Me.gAdresas = gAdresas
        Me.gBankas = gBankas
        Me.gBankoKodas = gBankoKodas
        Me.gBankoSaskaita = gBankoSaskaita
        Me.gTelefonas = gTelefonas
        Me.gElPastas = gElPastas
        Me.gSaskaitosGavejas = gSaskaitosGavejas
        Me.gSaskaitosGavejoPareigos = gSaskaitosGavejoPareigos
        Me.fakturosID = fakturosID
        Me.fakturosNumeris = fakturosNumeris
        Me.fakturosSerija = fakturosSerija
        Me.fakturosDataString = fakturosDataString
        Me.apmokejimoDataString = apmokejimoDataString
        Me.valiuta = valiuta
        Me.rows = rows
        Me.arKreditine = arKreditine
        Me.pastabos = pastabos
        Me.arFizinisGavejas = arFizinisGavejas
        Me.arNuolaidaDetalizacijoje = arNuolaidaDetalizacijoje
        Me.arProcentineDetalNuolaida = arProcentineDetalNuolaida
        Me.arNuolaidaFakturai = arNuolaidaFakturai
        Me.arProcentineFakturNuolaida = arProcentineFakturNuolaida
        Me.fakturosNuolaida = fakturosNuolaida
        Me.arApmoketa = arApmoketa
        Me.fakturosTikslumas = fakturosTikslumas
        Me.arIsankstine = arIsankstine
        Me.arAtvirkstinisPvm = arAtvirkstinisPvm
        Me.arPvmSf = arPvmSf
        Me.kuriuosBankusSpausdinti = kuriuosBankusSpausdinti
        Me.irasytiGaveja = irasytiGaveja
        Me.pvmID = pvmID
        If pvmID <> 0 Then
            pvmProcentas = Pvm.GautiPasirinktaTarifa(pvmID)
        Else
            pvmProcentas = 0
        End If
    End Sub

    ''' <summary>
    ''' Leaves every field at its default, for callers that use only the lookup, delete, mark-paid
    ''' and archive methods, which take what they need as arguments.
    ''' </summary>
    Sub New()
    End Sub
    ''' <summary>
    ''' Reads one invoice row by id and returns its columns, in table order, in a 31-slot array.
    ''' GetValues fills as many slots as the row has columns, up to 31, and the rest stay Nothing. A
    ''' missing id and a caught database error both return an array of Nothing. archyvuoti reads
    ''' slot 3 as the recipient id.
    ''' </summary>
    Public Shared Function gautiFakturaPagalID(id As String) As Object()
        'grąžina db įrašą, atitinkantį nurodytą id
        Dim ar(30) As Object
        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                ' Table names can't be bound as parameters, so the current company's invoice table
                ' is spliced into the text; the id itself is bound.
                Dim SQL As String = "SELECT * FROM " & EinamaImone.fakturuLentele & " WHERE id = @id"
                Using cmd As New SQLiteCommand(SQL, con)
                    cmd.Parameters.AddWithValue("@id", id)
                    Dim dr As SQLiteDataReader = cmd.ExecuteReader()
                    ' Read moves to the first row if there is one; HasRows then tells whether
                    ' anything matched, and only that first row is copied.
                    dr.Read()
                    If dr.HasRows Then
                        dr.GetValues(ar)
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
            Finally
            End Try
        End Using

        Return ar
    End Function

    ''' <summary>
    ''' Returns the series in slot 0 and the number in slot 1 of a three-slot array, taken from the
    ''' row with the highest id; with a series given, only rows of that series are searched. No
    ''' match, or a caught error, leaves the slots Nothing, so callers must check them before use.
    ''' </summary>
    Public Function gautiPaskutinesFakturosSerijaIrNumeri(Optional serija As String = "") As String()
        'jei perduotas faktūros serijos pavadinimas, tai grąžina paskutinį panaudotą sąskaitos numerį toje serijoje, in kitu atveju - paskutiniai naudoti serija su numeriu
        Dim gautiReiksmes(2) As String

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Using cmd As New SQLiteCommand(con)
                    Dim SQL As String
                    ' An empty string means no filter; the series parameter is bound only in the
                    ' filtered branch.
                    If serija = "" Then
                        SQL = "SELECT serija, numeris FROM " & EinamaImone.fakturuLentele & " ORDER BY id DESC LIMIT 1"
                        cmd.CommandText = SQL
                    Else
                        SQL = "SELECT serija, numeris FROM " & EinamaImone.fakturuLentele & " WHERE serija = @serija ORDER BY id DESC LIMIT 1"
                        cmd.CommandText = SQL
                        cmd.Parameters.AddWithValue("@serija", serija)
                    End If
                    Dim dr As SQLiteDataReader = cmd.ExecuteReader()
                    dr.Read()
                    If dr.HasRows Then
                        dr.GetValues(gautiReiksmes)
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
            Finally
            End Try
        End Using

        Return gautiReiksmes
    End Function

    ''' <summary>
    ''' Lists every non-NULL series name from the series table in sorted order, each converted with
    ''' ToString. On a caught error the list is returned holding whatever was read before the
    ''' failure.
    ''' </summary>
    Public Function gautiSerijuSarasa() As List(Of String)
        'grąžina List tipo masyvą, užpildytą visais esamais serijų pavadinimais
        Dim atsakymoMasyvas = New List(Of String)

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Dim SQL As String = "SELECT serija FROM " & EinamaImone.serijuLentele & " WHERE serija IS NOT NULL ORDER BY serija"
                Using cmd As New SQLiteCommand(SQL, con)
                    Dim dr As SQLiteDataReader = cmd.ExecuteReader()
                    While dr.Read
                        atsakymoMasyvas.Add(dr.GetValue(0).ToString)
                    End While
                    dr.Close()
                End Using
            Catch ex As Exception
            Finally
            End Try
        End Using

        Return atsakymoMasyvas
    End Function

    ''' <summary>
    ''' Returns the three flags of one series in slots 0 to 2 of a four-slot array; GetValues copies
    ''' only the three selected columns, so slot 3 stays Nothing. An unknown series or a caught
    ''' error leaves every slot Nothing.
    ''' </summary>
    Public Shared Function GautiSerijosAtributus(serija As String) As Object()
        'grąžina nurodytos serijos atitinkamus atributus
        '0 - naudotitikisankstinems, 1 - naudotitiksuatvpvm, 2 - naudotitikkreditinems

        Dim atsakymoMasyvas(3) As Object

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Using cmd As New SQLiteCommand(con)
                    Dim SQL As String = "SELECT naudotitikisankstinems, naudotitiksuatvpvm, naudotitikkreditinems FROM " & EinamaImone.serijuLentele & " WHERE serija = @serija"
                    cmd.CommandText = SQL
                    cmd.Parameters.AddWithValue("@serija", serija)
                    Dim dr As SQLiteDataReader = cmd.ExecuteReader()
                    dr.Read()
                    If dr.HasRows Then
                        dr.GetValues(atsakymoMasyvas)
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
            Finally
            End Try
        End Using

        Return atsakymoMasyvas
    End Function

    ''' <summary>
    ''' Lists all VAT codes from the VAT table in sorted order, like gautiSerijuSarasa but without
    ''' filtering NULLs; a NULL code becomes an empty string through ToString.
    ''' </summary>
    Public Function gautiPvmSarasa() As List(Of String)
        'grąžina List tipo masyvą, užpildytą visais esamais pvm
        Dim atsakymoMasyvas = New List(Of String)

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Dim SQL As String = "SELECT pvmkodas FROM " & EinamaImone.pvmLentele & " ORDER BY pvmkodas"
                Using cmd As New SQLiteCommand(SQL, con)
                    Dim dr As SQLiteDataReader = cmd.ExecuteReader()
                    While dr.Read
                        atsakymoMasyvas.Add(dr.GetValue(0).ToString)
                    End While
                    dr.Close()
                End Using
            Catch ex As Exception
            Finally
            End Try
        End Using

        Return atsakymoMasyvas
    End Function

    ''' <summary>
    ''' Looks the recipient up by its code gKodas, not by gID, and takes the label of the first
    ''' matching row. No match and any error both give "Pirkėjas", which the buyer block maps to the
    ''' localized buyer label.
    ''' </summary>
    Private Function gautiKaipVadintiGaveja() As String
        'gauna informaciją apie tai, kaip lentelėje yra vadinamas gavėjas (pirkėjas, paslaugų gavėjas, etc.)
        Dim kaipVadinti As String
        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Dim SQL As String = "SELECT kaipvadinti FROM " & EinamaImone.gavejuLentele & " WHERE kodas = @kodas"
                Using cmd As New SQLiteCommand(SQL, con)
                    cmd.Parameters.AddWithValue("@kodas", gKodas)
                    Dim dr As SQLiteDataReader = cmd.ExecuteReader()
                    dr.Read()
                    If dr.HasRows Then
                        ' GetValue returns an Object that is converted to String implicitly; if
                        ' that conversion throws, the Catch below supplies the default.
                        kaipVadinti = dr.GetValue(0)
                    Else
                        kaipVadinti = "Pirkėjas"
                    End If
                    dr.Close()
                End Using
            Catch ex As Exception
                kaipVadinti = "Pirkėjas"
                Return kaipVadinti
            Finally
            End Try
        End Using

        Return kaipVadinti
    End Function

    ''' <summary>
    ''' Updates every invoice with this series and number, so duplicates change together. Returns
    ''' False only when an exception is thrown; matching no row still returns True. The flag is
    ''' bound as the text "1" or "0".
    ''' </summary>
    Public Function pazymetiKaipApmoketaPagalSerijaIrNumeri(serija As String, numeris As String, apmoketa As Boolean) As Boolean
        'nurodytą faktūrą pažymi kaip apmokėtą / neapmokėtą, pagal serija ir numeris
        Dim arApmoketa As Int32
        If apmoketa Then arApmoketa = 1 Else arApmoketa = 0

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Dim SQL = "UPDATE " & EinamaImone.fakturuLentele & " SET arapmoketa = @arapmoketa WHERE serija = @serija AND numeris = @numeris"
                Using cmd As New SQLiteCommand(SQL, con)
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = con
                        .Parameters.AddWithValue("@arapmoketa", arApmoketa.ToString)
                        .Parameters.AddWithValue("@serija", serija)
                        .Parameters.AddWithValue("@numeris", numeris)
                        .ExecuteNonQuery()
                    End With
                End Using
            Catch ex As Exception
                Return False
            Finally
            End Try
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Loads the detail rows of one invoice, in line-number order, into a DataSet: name, unit, then
    ''' price, quantity and row discount turned back into real values, and the percentage flag. On a
    ''' caught error the DataSet is returned as it stands.
    ''' </summary>
    Public Function gautiFakturosDetalizacijaPagalID(fakturosID As String) As DataSet
        'grąžina dataSet tipo kintamąjį, užpildytą faktūros detalizacijos eilutėmis
        Dim myDataSet As New DataSet

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                ' Each scaled column is divided by 10^tikslumas of its own row, and "/1.0" makes
                ' SQLite divide as reals so fractions survive. For example, kaina 12345 with
                ' tikslumas 2 reads as 123.45.
                Dim SQL As String = "SELECT pavadinimas, matavimovnt, kaina/(POWER(10,tikslumas)/1.0), kiekis/(POWER(10,tikslumas)/1.0), nuolaidaeilutei/(POWER(10,tikslumas)/1.0), arnuolaidaprocentine FROM " & EinamaImone.fakturuDetalizacijuLentele & " WHERE fakturosid = @fakturosid ORDER BY eilutesnumeris"
                Using myAdapter As New SQLiteDataAdapter(SQL, con)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@fakturosid", fakturosID)
                    myAdapter.Fill(myDataSet)
                End Using
            Catch ex As Exception
            Finally
            End Try
        End Using

        Return myDataSet
    End Function

    ''' <summary>
    ''' Builds the invoice PDF from the fields, EinamaImone and My.Settings, saves it as
    ''' series+number.pdf in My.Settings.FakturuSaugojimoKelias, and opens it. The totals in the
    ''' table and in words come from the amounts in the grid, not from sumaBePVM and the other
    ''' stored fields. Returns False only when cleaning leaves the series or number empty; a missing
    ''' series or number, a failed save and a failed open are reported in message boxes and still
    ''' return True. rows must hold at least one row, because its first row picks the table layout.
    ''' </summary>
    Public Function generuotiPDF() As Boolean
        'sugeneruoja failą pagal nurodytą šabloną
        Dim pardavejas As String = EinamaImone.pavadinimas
        Dim pardavejoKodas As String = EinamaImone.imonesKodas
        Dim arPVM As Boolean = False
        Dim pvmKodas As String = ""
        ' Only a VAT invoice prints the seller's VAT code; otherwise pvmKodas stays empty and the
        ' VAT-code row below is skipped.
        If arPvmSf Then
            arPVM = True
            pvmKodas = EinamaImone.pvmKodas
        Else
            arPVM = False
        End If
        Dim adresas As String = EinamaImone.adresas
        Dim telefonas As String = EinamaImone.telefonas
        Dim elPastas As String = EinamaImone.elPastas
        Dim arFizinisAsmuo As String = EinamaImone.arFizinisAsmuo
        Dim pasirasantysis As String = EinamaImone.pasirasantysis
        Dim pareigos As String = EinamaImone.pareigos
        Dim kaipVadinti As String = EinamaImone.kaipVadinti
        Dim document = New Document()
        document.Styles("Normal").Font.Size = My.Settings.sriftoDydis

        Dim section As Section = document.AddSection()
        Dim arLogotipasPadetas As Boolean = False
        ' An empty path means no logo. An alignment setting other than the three known values
        ' leaves the image at MigraDoc's default position, and the size settings apply only when
        ' the original-size option is off.
        If Not My.Settings.LogotipoKelias = "" Then
            Dim image As MigraDocCore.DocumentObjectModel.Shapes.Image = section.AddImage(MigraDocCore.DocumentObjectModel.MigraDoc.DocumentObjectModel.Shapes.ImageSource.FromFile(My.Settings.LogotipoKelias))
            If My.Settings.logotipoLygiavimas = "Kairėje" Then
                image.Left = MigraDocCore.DocumentObjectModel.Shapes.ShapePosition.Left
            ElseIf My.Settings.logotipoLygiavimas = "Dešinėje" Then
                image.Left = MigraDocCore.DocumentObjectModel.Shapes.ShapePosition.Right
            ElseIf My.Settings.logotipoLygiavimas = "Centre" Then
                image.Left = MigraDocCore.DocumentObjectModel.Shapes.ShapePosition.Center
            End If
            If Not My.Settings.originalusLogoDydis Then
                image.Width = My.Settings.logoPlotis.ToString & "Pt"
                image.Height = My.Settings.logoAukstis.ToString & "Pt"
            End If
            image.LockAspectRatio = True
            arLogotipasPadetas = True
        End If

        Dim paragraph As MigraDocCore.DocumentObjectModel.Paragraph = section.AddParagraph()
        ' With a logo, the title paragraph starts with a line break.
        If arLogotipasPadetas Then paragraph.AddLineBreak()
        ' From here, resource strings and number formats follow FKalba. CreateSpecificCulture("")
        ' gives the invariant culture, which the code below treats as the bilingual Lithuanian and
        ' English mode.
        Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
        Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
        ' A credit invoice gets its prefix in front of the title, in the same paragraph.
        If arKreditine Then paragraph.AddText(My.Resources.PDFResources.kreditine & " ")

        Dim sriftoStilius As TextFormat = TextFormat.NotBold
        If My.Settings.fakturosPavBold Then sriftoStilius = TextFormat.Bold

        ' A prepayment invoice uses the custom name from settings whatever arPvmSf says; otherwise
        ' arPvmSf picks the VAT or the plain invoice title. fakturosPavBold decides whether the
        ' title is bold.
        If arIsankstine = 0 Then
            If arPvmSf Then paragraph.AddFormattedText(My.Resources.PDFResources.pvmSaskaitaFaktura, sriftoStilius) Else paragraph.AddFormattedText(My.Resources.PDFResources.saskaitaFaktura, sriftoStilius)
        Else
            paragraph.AddFormattedText(My.Settings.isankstinesSaskPav, sriftoStilius)
        End If

        paragraph.Format.Alignment = ParagraphAlignment.Center

        paragraph = section.AddParagraph
        paragraph.Format.Alignment = ParagraphAlignment.Center
        paragraph.AddLineBreak()
        paragraph.AddText(My.Resources.PDFResources.serija & " " & fakturosSerija & " " & My.Resources.PDFResources.Nr & " " & fakturosNumeris)
        paragraph = section.AddParagraph()
        paragraph.Format.Alignment = ParagraphAlignment.Left
        ' Tab stop positions are read from localized resources, so label widths can differ by
        ' language; every later label-tab-value line in this paragraph aligns on this stop.
        paragraph.Format.AddTabStop(My.Resources.PDFResources.tabPoIsrasanciuoju, TabAlignment.Left)
        paragraph.AddLineBreak()
        paragraph.AddLineBreak()
        'ta pačia logika parduodama ir perkama informacija

        'pardavėjo informacija
        Dim spausdintiPardavejoPavadinima As Action = Sub()
                                                      'spausdina pardavėjo informacijos pirmą eilutę
                                                      If EinamaImone.kaipVadinti = "Pardavėjas" Then
                                                          ' The seller's label is the localized resource for
                                                          ' the two known values of EinamaImone.kaipVadinti;
                                                          ' any other value is printed as written, followed by
                                                          ' a colon.
                                                          paragraph.AddFormattedText(My.Resources.PDFResources.pardavejas, TextFormat.Bold)
                                                      ElseIf EinamaImone.kaipVadinti = "Paslaugų tiekėjas" Then
                                                          paragraph.AddFormattedText(My.Resources.PDFResources.paslauguTiekejas, TextFormat.Bold)
                                                      Else
                                                          paragraph.AddFormattedText(EinamaImone.kaipVadinti & ":", TextFormat.Bold)
                                                      End If
                                                      paragraph.AddTab()
                                                      paragraph.AddFormattedText(pardavejas, TextFormat.Bold)
                                                  End Sub
        ' The four printing lambdas capture the variable paragraph, not its value, so each call
        ' writes into whichever paragraph the variable holds at that moment. That is why the buyer
        ' lambdas, called after the reassignment in the stacked layout, write into the buyer
        ' paragraph.
        Dim spausdintiPardavejoKoda As Action = Sub()
                                                      ' A natural-person seller's code row is printed only
                                                      ' when the code is not zero; the comparison converts
                                                      ' the code text to a number, so "0" and "000" both
                                                      ' count as zero. The label follows FKalba:
                                                      ' Lithuanian, English, or both joined by a slash,
                                                      ' without a colon, for the empty bilingual setting;
                                                      ' any other language leaves the label empty.
                                                      If EinamaImone.arFizinisAsmuo = "1" And Not pardavejoKodas = 0 Then
                                                          Dim kasYraKodas As String = ""
                                                          If My.Settings.FKalba = "lt-LT" Then
                                                              kasYraKodas = EinamaImone.kasYraKodasLT & ":"
                                                          ElseIf My.Settings.FKalba = "en-US" Then
                                                              kasYraKodas = EinamaImone.kasYraKodasEN & ":"
                                                          ElseIf My.Settings.FKalba = "" Then
                                                              kasYraKodas = EinamaImone.kasYraKodasLT & "/" & EinamaImone.kasYraKodasEN
                                                          End If
                                                          paragraph.AddFormattedText(kasYraKodas, TextFormat.Bold)
                                                          paragraph.AddTab()
                                                          paragraph.AddText(pardavejoKodas)
                                                      End If
                                                      ' A legal-entity seller always gets the company-code
                                                      ' row; an arFizinisAsmuo value other than "1" or "0"
                                                      ' prints no code row.
                                                      If EinamaImone.arFizinisAsmuo = "0" Then
                                                          paragraph.AddFormattedText(My.Resources.PDFResources.imonesKodas, TextFormat.Bold)
                                                          paragraph.AddTab()
                                                          paragraph.AddText(pardavejoKodas)
                                                      End If
                                                  End Sub

        'pirkėjo informacija
        Dim spausdintiPirkejoPavadinima As Action = Sub()
                                                      'gauname laukelio antraštę, kuriame bus įrašytas pirkėjas
                                                      Dim kaipVadintiGaveja As String = gautiKaipVadintiGaveja()

                                                      ' Same mapping as for the seller, driven by the
                                                      ' label from gautiKaipVadintiGaveja, which runs a
                                                      ' database query on every call.
                                                      If kaipVadintiGaveja = "Pirkėjas" Then
                                                          paragraph.AddFormattedText(My.Resources.PDFResources.pirkejas, TextFormat.Bold)
                                                      ElseIf kaipVadintiGaveja = "Paslaugų gavėjas" Then
                                                          paragraph.AddFormattedText(My.Resources.PDFResources.paslauguGavejas, TextFormat.Bold)
                                                      Else
                                                          paragraph.AddFormattedText(kaipVadintiGaveja & ":", TextFormat.Bold)
                                                      End If

                                                      paragraph.AddTab()
                                                      paragraph.AddFormattedText(gPavadinimas, TextFormat.Bold)
                                                  End Sub
        Dim spausdintiPirkejoKoda As Action = Sub()
                                                      ' A natural-person buyer's code row appears only
                                                      ' when the code is non-empty, while a legal-entity
                                                      ' buyer's code row is printed even when empty. And
                                                      ' evaluates both sides, so gKodas.Length is read in
                                                      ' every case and gKodas must not be Nothing.
                                                      If arFizinisGavejas And Not gKodas.Length = 0 Then
                                                          paragraph.AddFormattedText(My.Resources.PDFResources.asmensKodas, TextFormat.Bold)
                                                          paragraph.AddTab()
                                                          paragraph.AddText(gKodas)
                                                      End If
                                                      If Not arFizinisGavejas Then
                                                          paragraph.AddFormattedText(My.Resources.PDFResources.imonesKodas, TextFormat.Bold)
                                                          paragraph.AddTab()
                                                          paragraph.AddText(gKodas)
                                                      End If
                                                  End Sub

        ' Stacked layout: the seller block, then a separate buyer block with contact and bank
        ' rows. The single-line layout in the Else branch prints only names and codes, side by
        ' side, in the seller paragraph.
        If Not My.Settings.rekvizitaiVienojeEiluteje Then

            spausdintiPardavejoPavadinima.Invoke()
            paragraph.AddLineBreak()

            spausdintiPardavejoKoda.Invoke()
            paragraph.AddLineBreak()

            ' Each optional row is printed only when its text is non-empty; these strings come
            ' from EinamaImone and must not be Nothing, since Length is read directly.
            If Not pvmKodas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.pvmKodas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(pvmKodas)
                paragraph.AddLineBreak()
            End If

            If Not adresas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.adresas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(adresas)
                paragraph.AddLineBreak()
            End If

            If Not telefonas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.telefonas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(telefonas)
                paragraph.AddLineBreak()
            End If

            If Not elPastas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.elPastas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(elPastas)
                paragraph.AddLineBreak()
            End If

            'gavėjo informacija
            paragraph = section.AddParagraph
            ' From here on, paragraph points to the buyer block, which has its own tab stop.
            paragraph.Format.Alignment = ParagraphAlignment.Left
            paragraph.Format.AddTabStop(My.Resources.PDFResources.tabPoGaveju, TabAlignment.Left)
            paragraph.AddLineBreak()
            paragraph.AddLineBreak()

            spausdintiPirkejoPavadinima.Invoke()
            paragraph.AddLineBreak()

            spausdintiPirkejoKoda.Invoke()
            paragraph.AddLineBreak()

            ' The recipient's strings come from the constructor; as with the seller, an empty
            ' string skips the row and Nothing would throw.
            If Not gPVMkodas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.pvmKodas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(gPVMkodas)
                paragraph.AddLineBreak()
            End If

            If Not gAdresas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.adresas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(gAdresas)
                paragraph.AddLineBreak()
            End If

            Dim gBank As New GavejoBankas

            Dim gavejoBankas As String = ""
            Dim gavejoBankoKodas As String = ""
            Dim gavejoBankoSaskaita As String = ""
            Dim gavejoBankai As List(Of String())
            ' Only the first bank row of the invoice's own recipient (gID) is used. Index 1 holds the
            ' name, 2 the account and 3 the code.
            gavejoBankai = gBank.GautiBankuRekvizitus(EinamaImone.GavejuBankuLentele, True, Nothing, gID)
            ' When GautiBankuRekvizitus returns Nothing, the three strings stay empty and no bank
            ' row is printed.
            If Not IsNothing(gavejoBankai) Then
                gavejoBankas = gavejoBankai(0).GetValue(1)
                gavejoBankoKodas = gavejoBankai(0).GetValue(3)
                gavejoBankoSaskaita = gavejoBankai(0).GetValue(2)
            End If

            If Not gavejoBankas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.bankas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(gavejoBankas)
                paragraph.AddLineBreak()
            End If

            If Not gavejoBankoKodas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.bankoKodas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(gavejoBankoKodas)
                paragraph.AddLineBreak()
            End If

            If Not gavejoBankoSaskaita.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.bankoSaskaita, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(gavejoBankoSaskaita)
                paragraph.AddLineBreak()
            End If

            If Not gTelefonas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.telefonas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(gTelefonas)
                paragraph.AddLineBreak()
            End If

            If Not gElPastas.Length = 0 Then
                paragraph.AddFormattedText(My.Resources.PDFResources.elPastas, TextFormat.Bold)
                paragraph.AddTab()
                paragraph.AddText(gElPastas)
                paragraph.AddLineBreak()
            End If

        Else
            ' The name line holds the seller label and name, a tab, then the buyer label and name.
            ' On the code line, three tabs separate the seller's code from the buyer's, against
            ' one tab on the name line.
            spausdintiPardavejoPavadinima.Invoke()
            paragraph.AddTab()
            spausdintiPirkejoPavadinima.Invoke()
            paragraph.AddLineBreak()
            spausdintiPardavejoKoda.Invoke()
            paragraph.AddTab()
            paragraph.AddTab()
            paragraph.AddTab()
            spausdintiPirkejoKoda.Invoke()
        End If

        ' Dates paragraph, shared by both layouts.
        paragraph = section.AddParagraph
        paragraph.Format.Alignment = ParagraphAlignment.Left
        paragraph.Format.AddTabStop(My.Resources.PDFResources.tabPoData, TabAlignment.Left)
        paragraph.AddLineBreak()
        paragraph.AddLineBreak()

        'faktūros datos
        paragraph.AddFormattedText(My.Resources.PDFResources.saskaitosData, TextFormat.Bold)
        paragraph.AddTab()
        paragraph.AddText(fakturosDataString)
        paragraph.AddLineBreak()
        ' Only Nothing hides the pay-by row; an empty string still prints the label with no date.
        If apmokejimoDataString IsNot Nothing Then
            paragraph.AddFormattedText(My.Resources.PDFResources.apmoketiIki, TextFormat.Bold)
            paragraph.AddTab()
            paragraph.AddText(apmokejimoDataString)
            paragraph.AddLineBreak()
        Else
            'paliekam laisva vieta
        End If

        paragraph.AddLineBreak()
        paragraph.AddLineBreak()

        'paragrafai baigti - sukuriam lentelę
        Dim table As Table = section.AddTable()
        table.Borders.Width = 0.25
        ' The first grid row decides the layout: 7 cells give seven columns, adding the discount
        ' and sum-after-discount columns, and any other count gives five. Both layouts add up to
        ' 18.1 cm. rows(0) throws when the collection is empty.
        If rows(0).Cells.Count = 7 Then
            table.AddColumn("6.1cm").Format.Alignment = ParagraphAlignment.Center
            table.AddColumn("1.5cm").Format.Alignment = ParagraphAlignment.Center
            table.AddColumn("2cm").Format.Alignment = ParagraphAlignment.Center
            Dim col As MigraDocCore.DocumentObjectModel.Tables.Column = table.AddColumn("1.8cm")
            col.Format.Alignment = ParagraphAlignment.Center
            col.Format.LineSpacingRule = LineSpacingRule.Single
            table.AddColumn("2.5cm").Format.Alignment = ParagraphAlignment.Center
            table.AddColumn("1.7cm").Format.Alignment = ParagraphAlignment.Center
            table.AddColumn("2.5cm").Format.Alignment = ParagraphAlignment.Center
        Else
            table.AddColumn("8cm").Format.Alignment = ParagraphAlignment.Center
            table.AddColumn("1.5cm").Format.Alignment = ParagraphAlignment.Center
            table.AddColumn("3.5cm").Format.Alignment = ParagraphAlignment.Center
            Dim col As MigraDocCore.DocumentObjectModel.Tables.Column = table.AddColumn("1.6cm")
            col.Format.Alignment = ParagraphAlignment.Center
            col.Format.LineSpacingRule = LineSpacingRule.Single
            table.AddColumn("3.5cm").Format.Alignment = ParagraphAlignment.Center
        End If

        ' pradėjom pildyti lentelę
        Dim lentelesElementas As MigraDocCore.DocumentObjectModel.Tables.Row
        lentelesElementas = table.AddRow
        ' HeadingFormat marks this as the header row, which MigraDoc repeats at the top of each
        ' page the table spans.
        lentelesElementas.HeadingFormat = True
        lentelesElementas.Format.Alignment = ParagraphAlignment.Center
        lentelesElementas.Format.Font.Bold = True
        ' The seven-column table uses 8pt text in its header, item and total rows.
        If rows(0).Cells.Count = 7 Then
            lentelesElementas.Format.Font.Size = "8pt"
        End If
        lentelesElementas.Cells(0).AddParagraph(My.Resources.PDFResources.pavadinimas)
        lentelesElementas.Cells(1).AddParagraph(My.Resources.PDFResources.matovnt)
        lentelesElementas.Cells(2).AddParagraph(My.Resources.PDFResources.kaina)
        lentelesElementas.Cells(3).AddParagraph(My.Resources.PDFResources.kiekis)
        lentelesElementas.Cells(4).AddParagraph(My.Resources.PDFResources.suma)
        If rows(0).Cells.Count = 7 Then
            ' The discount header says whether the column holds percentages or amounts, following
            ' arProcentineDetalNuolaida.
            If arProcentineDetalNuolaida = 1 Then
                lentelesElementas.Cells(5).AddParagraph(My.Resources.PDFResources.nuolaidaStulpelioProcentine)
            Else
                lentelesElementas.Cells(5).AddParagraph(My.Resources.PDFResources.nuolaidaStulpelio)
            End If
            lentelesElementas.Cells(6).AddParagraph(My.Resources.PDFResources.sumaSuNuolaida)
        End If

        ' visasNuolaidos totals the row discounts in currency. sumosBeNuolaidu totals the amount
        ' used as the net: the cell-4 sums in the five-column layout, and the after-discount
        ' cell-6 sums in the seven-column one. eilutesSuma lives outside the loop because the
        ' percentage discount needs the row sum parsed earlier in the same pass.
        Dim visasNuolaidos As Decimal = 0
        Dim sumosBeNuolaidu As Decimal = 0
        Dim arUzpildytaNuolaida As Boolean = False
        Dim eilutesSuma As Decimal
        For Each eilute As DataGridViewRow In rows
            ' The grid's blank new-row placeholder is not part of the invoice.
            If Not eilute.IsNewRow Then
                lentelesElementas = table.AddRow
                lentelesElementas.HeadingFormat = False
                If eilute.Cells.Count = 7 Then
                    lentelesElementas.Format.Font.Size = "8pt"
                    ' arUzpildytaNuolaida turns True at the first seven-cell row and stays True;
                    ' it decides both the accumulation below and the column indexes used by the
                    ' total rows.
                    arUzpildytaNuolaida = True
                End If
                lentelesElementas.Format.Alignment = ParagraphAlignment.Left

                ' Empty text compares equal to Nothing in VB, so an empty cell adds no paragraph
                ' and stays blank.
                If eilute.Cells(0).Value <> Nothing Then lentelesElementas.Cells(0).AddParagraph(CStr(eilute.Cells(0).Value))

                If eilute.Cells("colMatVnt").Value <> Nothing Then
                    lentelesElementas.Cells(1).Format.Alignment = ParagraphAlignment.Center
                    lentelesElementas.Cells(1).AddParagraph(CStr(eilute.Cells(1).Value))
                End If

                ' The value is parsed with the thread in lt-LT. The culture then goes back to
                ' FKalba before Format and the resource lookups that follow, which depend on it.
                ' The same switch repeats for every numeric cell.
                If eilute.Cells(2).Value <> Nothing Then
                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    Dim eilutesKaina As Decimal = Helper.stringToDecimal(eilute.Cells(2).Value.ToString, fakturosTikslumas)
                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    lentelesElementas.Cells(2).Format.Alignment = ParagraphAlignment.Right
                    ' Shows exactly fakturosTikslumas decimals with the FKalba separator:
                    ' precision 3 turns 12.5 into "12.500", or "12,500" in lt-LT, followed by the
                    ' currency.
                    Dim kainaPDF As String = Format(eilutesKaina, "0." & New String("0"c, fakturosTikslumas))
                    kainaPDF = kainaPDF & " " & valiuta
                    lentelesElementas.Cells(2).AddParagraph(kainaPDF)
                End If

                If eilute.Cells(3).Value <> Nothing Then
                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    Dim eilutesKiekis As Decimal = Helper.stringToDecimal(eilute.Cells(3).Value.ToString, fakturosTikslumas)
                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    lentelesElementas.Cells(3).Format.Alignment = ParagraphAlignment.Center
                    ' Quantity is printed with CStr, so it is not padded with trailing zeros and
                    ' its separator follows FKalba.
                    lentelesElementas.Cells(3).AddParagraph(CStr(eilutesKiekis))
                End If


                If eilute.Cells(4).Value <> Nothing Then
                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    eilutesSuma = Helper.stringToDecimal(eilute.Cells(4).Value.ToString, fakturosTikslumas)
                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    lentelesElementas.Cells(4).Format.Alignment = ParagraphAlignment.Right
                    Dim sumaPDF As String = Format(eilutesSuma, "0." & New String("0"c, fakturosTikslumas))
                    sumaPDF = sumaPDF & " " & valiuta
                    lentelesElementas.Cells(4).AddParagraph(sumaPDF)
                    ' In the five-column layout the row sum itself is the net; in the seven-column
                    ' layout the after-discount cell is added instead.
                    If Not arUzpildytaNuolaida Then
                        sumosBeNuolaidu = sumosBeNuolaidu + eilutesSuma
                    End If
                End If

                ' Cells 5 and 6 are read with ToString directly, so both must hold a value in a
                ' seven-cell row.
                If eilute.Cells.Count = 7 Then

                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    Dim eilutesNuolaida As Decimal = Helper.stringToDecimal(eilute.Cells(5).Value.ToString, fakturosTikslumas)
                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    lentelesElementas.Cells(5).Format.Alignment = ParagraphAlignment.Right
                    Dim nuolaidaPDF As String = Format(eilutesNuolaida, "0." & New String("0"c, fakturosTikslumas))
                    ' A fixed discount adds its amount to the total. A percentage is turned into
                    ' currency from this row's sum, rounded to cents away from zero: a 200.00 row
                    ' at 15 adds 30.00.
                    If arProcentineDetalNuolaida = 0 Then
                        nuolaidaPDF = nuolaidaPDF & " " & valiuta
                        visasNuolaidos = visasNuolaidos + eilutesNuolaida
                    Else
                        nuolaidaPDF = nuolaidaPDF & " %"
                        visasNuolaidos = visasNuolaidos + Math.Round(eilutesSuma * eilutesNuolaida / 100, 2, MidpointRounding.AwayFromZero)
                    End If
                    lentelesElementas.Cells(5).AddParagraph(nuolaidaPDF)

                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
                    ' The after-discount amount is taken from the grid as entered, not recomputed
                    ' from the sum and the discount.
                    Dim sumaSuNuolaida As Decimal = Helper.stringToDecimal(eilute.Cells(6).Value.ToString, fakturosTikslumas)
                    Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
                    lentelesElementas.Cells(6).Format.Alignment = ParagraphAlignment.Right
                    Dim sumaSuNuolaidaPDF As String = Format(sumaSuNuolaida, "0." & New String("0"c, fakturosTikslumas))
                    sumaSuNuolaidaPDF = sumaSuNuolaidaPDF & " " & valiuta
                    lentelesElementas.Cells(6).AddParagraph(sumaSuNuolaidaPDF)
                    sumosBeNuolaidu = sumosBeNuolaidu + sumaSuNuolaida
                End If

            End If
        Next

        ' Borderless spacer row between the items and the totals.
        lentelesElementas = table.AddRow
        If arUzpildytaNuolaida Then lentelesElementas.Format.Font.Size = "8pt"
        lentelesElementas.Borders.Visible = False

        Dim Suma As String
        ' Totals use two decimals whatever fakturosTikslumas is. For a credit invoice the "-0.00"
        ' pattern puts a literal minus before a positive amount, so 150 prints as "-150.00".
        If arKreditine Then Suma = Format(sumosBeNuolaidu, "-0.00") Else Suma = Format(sumosBeNuolaidu, "0.00")
        Suma = Suma & " " & valiuta

        Dim bendraSumaSuPvm As Decimal = 0
        Dim stulpeliuSkaicius As Int32
        Dim iseinamuju As Int32
        ' Total rows put the label in cell 0, merged right over iseinamuju more cells, and the
        ' amount in cell stulpeliuSkaicius, the last column. That is cells 0–5 and cell 6 in the
        ' seven-column table, and cells 0–3 and cell 4 in the five-column one.
        If arUzpildytaNuolaida Then
            stulpeliuSkaicius = 6
            iseinamuju = 5
        Else
            stulpeliuSkaicius = 4
            iseinamuju = 3
        End If

        ' The discount total appears only when some row had discount columns, and it always
        ' carries a minus.
        If arUzpildytaNuolaida Then
            lentelesElementas = table.AddRow
            lentelesElementas.Format.Font.Size = "8pt"
            lentelesElementas.Cells(0).MergeRight = iseinamuju
            lentelesElementas.Cells(0).Format.Font.Bold = True
            lentelesElementas.Cells(0).Format.Alignment = ParagraphAlignment.Right
            lentelesElementas.Cells(0).Borders.Visible = False
            lentelesElementas.Cells(0).AddParagraph(My.Resources.PDFResources.visoNuolaidu)
            Dim visoNuolaiduSuma As String = Format(visasNuolaidos, "-0.00")
            visoNuolaiduSuma = visoNuolaiduSuma & " " & valiuta
            lentelesElementas.Cells(stulpeliuSkaicius).Format.Alignment = ParagraphAlignment.Right
            lentelesElementas.Cells(stulpeliuSkaicius).AddParagraph(visoNuolaiduSuma)
        End If
        lentelesElementas = table.AddRow
        If arUzpildytaNuolaida Then lentelesElementas.Format.Font.Size = "8pt"
        ' VAT invoice: the first row is the net, labelled as a subtotal when an invoice discount
        ' follows. bendraSumaSuPvm, the amount later spelled out, comes either from
        ' pridetiFakturosNuolaiduEilutes or from net plus VAT.
        If arPVM Then
            lentelesElementas.Cells(0).MergeRight = iseinamuju
            lentelesElementas.Cells(0).Format.Font.Bold = True
            lentelesElementas.Cells(0).Format.Alignment = ParagraphAlignment.Right
            lentelesElementas.Cells(0).Borders.Visible = False
            If arNuolaidaFakturai = 1 Then
                lentelesElementas.Cells(0).AddParagraph(My.Resources.PDFResources.tarpineSuma)
            Else
                lentelesElementas.Cells(0).AddParagraph(My.Resources.PDFResources.sumaBePVM)
            End If
            lentelesElementas.Cells(stulpeliuSkaicius).Format.Alignment = ParagraphAlignment.Right
            lentelesElementas.Cells(stulpeliuSkaicius).AddParagraph(Suma)

            If arNuolaidaFakturai = 1 Then
                lentelesElementas = table.AddRow()
                ' The helper fills this fresh row and appends the discount, after-discount, VAT
                ' and gross rows itself; True makes it add the VAT rows regardless of
                ' EinamaImone.arPvmMoketojas.
                bendraSumaSuPvm = pridetiFakturosNuolaiduEilutes(lentelesElementas, table, sumosBeNuolaidu, True)
            Else
                lentelesElementas = table.AddRow
                If arUzpildytaNuolaida Then lentelesElementas.Format.Font.Size = "8pt"
                lentelesElementas.Cells(0).MergeRight = iseinamuju
                lentelesElementas.Cells(0).Format.Font.Bold = True
                lentelesElementas.Cells(0).Format.Alignment = ParagraphAlignment.Right
                lentelesElementas.Cells(0).Borders.Visible = False
                lentelesElementas.Cells(0).AddParagraph(My.Resources.PDFResources.pvm & " " & pvmProcentas.ToString & " %")
                ' VAT is worked out from the net rounded to cents, as it is stored, and rounded to
                ' two decimals away from zero. For example, 100.05 at 21 % gives 21.01.
                sumosBeNuolaidu = Math.Round(sumosBeNuolaidu, 2, MidpointRounding.AwayFromZero)
                Dim bendraPVM As Decimal = Math.Round(sumosBeNuolaidu * pvmProcentas / 100.0, 2, MidpointRounding.AwayFromZero)
                Dim visasPVM As String
                If arKreditine Then visasPVM = Format(bendraPVM, "-0.00") Else visasPVM = Format(bendraPVM, "0.00")
                visasPVM = visasPVM & " " & valiuta
                lentelesElementas.Cells(stulpeliuSkaicius).Format.Alignment = ParagraphAlignment.Right
                lentelesElementas.Cells(stulpeliuSkaicius).AddParagraph(visasPVM)

                lentelesElementas = table.AddRow
                If arUzpildytaNuolaida Then lentelesElementas.Format.Font.Size = "8pt"
                lentelesElementas.Cells(0).MergeRight = iseinamuju
                lentelesElementas.Cells(0).Format.Font.Bold = True
                lentelesElementas.Cells(0).Format.Alignment = ParagraphAlignment.Right
                lentelesElementas.Cells(0).Borders.Visible = False
                lentelesElementas.Cells(0).AddParagraph(My.Resources.PDFResources.sumaSuPVM)
                ' Gross is the cent-rounded net plus VAT, e.g. 100.05 + 21.01 = 121.06.
                bendraSumaSuPvm = sumosBeNuolaidu + bendraPVM
                Dim suPVMSuma As String
                If arKreditine Then suPVMSuma = Format(bendraSumaSuPvm, "-0.00") Else suPVMSuma = Format(bendraSumaSuPvm, "0.00")
                suPVMSuma = suPVMSuma & " " & valiuta
                lentelesElementas.Cells(stulpeliuSkaicius).Format.Alignment = ParagraphAlignment.Right
                lentelesElementas.Cells(stulpeliuSkaicius).AddParagraph(suPVMSuma)
                ' This extra row shows the net Suma as the amount to pay, below a gross row that
                ' includes VAT.
                If arAtvirkstinisPvm = 1 Then
                    lentelesElementas = table.AddRow
                    If arUzpildytaNuolaida Then lentelesElementas.Format.Font.Size = "8pt"
                    lentelesElementas.Cells(0).MergeRight = iseinamuju
                    lentelesElementas.Cells(0).Format.Font.Bold = True
                    lentelesElementas.Cells(0).Format.Alignment = ParagraphAlignment.Right
                    lentelesElementas.Cells(0).Borders.Visible = False
                    lentelesElementas.Cells(0).AddParagraph(My.Resources.PDFResources.sumaApmokėjimui)
                    lentelesElementas.Cells(stulpeliuSkaicius).Format.Alignment = ParagraphAlignment.Right
                    lentelesElementas.Cells(stulpeliuSkaicius).AddParagraph(Suma)
                End If
            End If

        Else
            ' Non-VAT invoice: a single total row, unless an invoice discount applies. In that
            ' case the helper fills this row and adds its own; its VAT rows depend on
            ' EinamaImone.arPvmMoketojas, and its return value replaces sumosBeNuolaidu as the
            ' amount spelled out.
            lentelesElementas.Cells(0).MergeRight = iseinamuju
            lentelesElementas.Cells(0).Format.Font.Bold = True
            lentelesElementas.Cells(0).Format.Alignment = ParagraphAlignment.Right
            lentelesElementas.Cells(0).Borders.Visible = False
            lentelesElementas.Cells(stulpeliuSkaicius).Format.Alignment = ParagraphAlignment.Right
            If arNuolaidaFakturai = 1 Then
                sumosBeNuolaidu = pridetiFakturosNuolaiduEilutes(lentelesElementas, table, sumosBeNuolaidu, EinamaImone.arPvmMoketojas)
            Else
                lentelesElementas.Cells(0).AddParagraph(My.Resources.PDFResources.bendraSuma)
                lentelesElementas.Cells(stulpeliuSkaicius).AddParagraph(Suma)
            End If
        End If
        'baigiam pildyti lentelę
        paragraph = section.AddParagraph()
        paragraph.AddLineBreak()
        paragraph.Format.AddTabStop(My.Resources.PDFResources.tabPoSumaZodziais, TabAlignment.Left)
        paragraph.AddFormattedText(My.Resources.PDFResources.sumaZodziais, TextFormat.Bold)
        paragraph.AddTab()
        ' The sum in words is built with the thread in lt-LT and printed in the FKalba language:
        ' Lithuanian, English, or both on separate lines after two line breaks for the empty
        ' setting. A credit invoice gets "Minus " in front, and any other FKalba leaves only the
        ' label.
        Dim convertLT As New SumInWords.ConvertLithuanian
        Dim convertEN As New SumInWords.ConvertEnglish
        Dim sumaZodziais As String
        Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
        Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
        If arPVM Then
            sumaZodziais = convertLT.ConvertDecimal(bendraSumaSuPvm, valiuta)
            ' The check uses the Lithuanian conversion even when only English is printed; if it
            ' returns "PER_DIDELIS", no words follow the label.
            If Not sumaZodziais = "PER_DIDELIS" Then
                If My.Settings.FKalba = "lt-LT" Then
                    If arKreditine Then
                        paragraph.AddText("Minus " & convertLT.ConvertDecimal(bendraSumaSuPvm, valiuta))
                    Else
                        paragraph.AddText(convertLT.ConvertDecimal(bendraSumaSuPvm, valiuta))
                    End If
                ElseIf My.Settings.FKalba = "en-US" Then
                    If arKreditine Then
                        paragraph.AddText("Minus " & convertEN.ConvertDecimal(bendraSumaSuPvm, valiuta))
                    Else
                        paragraph.AddText(convertEN.ConvertDecimal(bendraSumaSuPvm, valiuta))
                    End If
                ElseIf My.Settings.FKalba = "" Then
                    paragraph.AddLineBreak()
                    paragraph.AddLineBreak()
                    If arKreditine Then
                        paragraph.AddText("Minus " & convertLT.ConvertDecimal(bendraSumaSuPvm, valiuta))
                    Else
                        paragraph.AddText(convertLT.ConvertDecimal(bendraSumaSuPvm, valiuta))
                    End If
                    paragraph.AddLineBreak()
                    If arKreditine Then
                        paragraph.AddText("Minus " & convertEN.ConvertDecimal(bendraSumaSuPvm, valiuta))
                    Else
                        paragraph.AddText(convertEN.ConvertDecimal(bendraSumaSuPvm, valiuta))
                    End If
                End If
            End If
        Else
            ' Non-VAT invoices spell out sumosBeNuolaidu, which holds the helper's result when an
            ' invoice discount was applied.
            sumaZodziais = convertLT.ConvertDecimal(sumosBeNuolaidu, valiuta)
            If Not sumaZodziais = "PER_DIDELIS" Then
                If My.Settings.FKalba = "lt-LT" Then
                    If arKreditine Then
                        paragraph.AddText("Minus " & convertLT.ConvertDecimal(sumosBeNuolaidu, valiuta))
                    Else
                        paragraph.AddText(convertLT.ConvertDecimal(sumosBeNuolaidu, valiuta))
                    End If
                ElseIf My.Settings.FKalba = "en-US" Then
                    If arKreditine Then
                        paragraph.AddText("Minus " & convertEN.ConvertDecimal(sumosBeNuolaidu, valiuta))
                    Else
                        paragraph.AddText(convertEN.ConvertDecimal(sumosBeNuolaidu, valiuta))
                    End If
                ElseIf My.Settings.FKalba = "" Then
                    paragraph.AddLineBreak()
                    paragraph.AddLineBreak()
                    If arKreditine Then
                        paragraph.AddText("Minus " & convertLT.ConvertDecimal(sumosBeNuolaidu, valiuta))
                    Else
                        paragraph.AddText(convertLT.ConvertDecimal(sumosBeNuolaidu, valiuta))
                    End If
                    paragraph.AddLineBreak()
                    If arKreditine Then
                        paragraph.AddText("Minus " & convertEN.ConvertDecimal(sumosBeNuolaidu, valiuta))
                    Else
                        paragraph.AddText(convertEN.ConvertDecimal(sumosBeNuolaidu, valiuta))
                    End If
                End If
            End If
        End If

        ' Back to FKalba, so the remaining labels and the bank-code choice follow the invoice
        ' language.
        Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)
        Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(My.Settings.FKalba)

        ' In VB, Nothing = "" is True, so a Nothing remark is skipped like an empty one.
        If Not pastabos = "" Then
            paragraph = section.AddParagraph
            paragraph.Format.Alignment = ParagraphAlignment.Left
            paragraph.Format.AddTabStop(My.Resources.PDFResources.tabPastabos, TabAlignment.Left)
            paragraph.AddLineBreak()
            paragraph.AddFormattedText(My.Resources.PDFResources.pastabos, TextFormat.Bold)
            paragraph.AddTab()
            paragraph.AddText(pastabos)
            paragraph.AddLineBreak()
        End If

        ' The note is printed only when the flag is set and the note in settings is non-empty.
        If (arAtvirkstinisPvm = 1) And (Not My.Settings.atvirkstinioPVMPastaba = "") Then
            paragraph = section.AddParagraph
            paragraph.AddLineBreak()
            paragraph.Format.Alignment = ParagraphAlignment.Left
            paragraph.AddText(My.Settings.atvirkstinioPVMPastaba)
            paragraph.AddLineBreak()
        End If

        ' The signature paragraph is created only if something will go into it; the two blocks
        ' below write into it, and each of their conditions implies this one.
        If Not pasirasantysis = "" Or Not gSaskaitosGavejas = "" Or My.Settings.visadaSpausdintiGaunantiji = True Then
            paragraph = section.AddParagraph
            paragraph.Format.Alignment = ParagraphAlignment.Left
            paragraph.Format.AddTabStop(My.Resources.PDFResources.tabPasirasantys, TabAlignment.Left)
            paragraph.AddLineBreak()
        End If

        If Not pasirasantysis = "" Then
            paragraph.AddFormattedText(My.Resources.PDFResources.saskaitaIsrase, TextFormat.Bold)
            paragraph.AddTab()
            If Not pareigos = "" Then paragraph.AddText(pareigos & " ")
            paragraph.AddText(pasirasantysis)
            paragraph.AddLineBreak()
        End If

        If Not gSaskaitosGavejas = "" Or My.Settings.visadaSpausdintiGaunantiji = True Then
            ' The paragraph added here is not kept in a variable, so the received-by text goes
            ' into the signature paragraph after the issuer line. With the always-print setting
            ' and no name, the label prints followed by an empty name.
            document.LastSection.AddParagraph()
            paragraph.AddFormattedText(My.Resources.PDFResources.saskaitaGavo, TextFormat.Bold)
            paragraph.AddTab()
            If Not gSaskaitosGavejoPareigos = "" Then paragraph.AddText(gSaskaitosGavejoPareigos & " ")
            paragraph.AddText(gSaskaitosGavejas)
        End If

        '2020-11-06 v1.0.1.0
        'nauji bankų spausdinimo redagavimo pakeitimai

        Dim bank As New Bankas
        Dim bankoPavadinimas As String = ""
        Dim bankoKodas As String = ""
        Dim bankoKoresponduojantisKodas As String = ""
        Dim bankoSaskaita As String = ""
        Dim bankai As List(Of String())
        ' Rows for the banks chosen by kuriuosBankusSpausdinti; each row is read by index below.
        bankai = bank.GautiBankuRekvizitus(EinamaImone.bankuLentele, False, kuriuosBankusSpausdinti)

        ' Payment section: the payee line repeats the seller's name.
        paragraph = section.AddParagraph
        paragraph.Format.Alignment = ParagraphAlignment.Left
        paragraph.Format.AddTabStop(My.Resources.PDFResources.tabPoIsrasanciuoju, TabAlignment.Left)
        paragraph.AddLineBreak()
        paragraph.AddLineBreak()
        paragraph.AddFormattedText(My.Resources.PDFResources.informacijaMokejimui, TextFormat.Bold)
        paragraph.AddLineBreak()
        paragraph.AddLineBreak()
        paragraph.AddFormattedText(My.Resources.PDFResources.gavejas, TextFormat.Bold)
        paragraph.AddTab()
        paragraph.AddText(pardavejas)
        paragraph.AddLineBreak()
        paragraph.AddLineBreak()

        If Not IsNothing(bankai) Then

            ' The last row is remembered so that no blank line follows it; Equals on arrays
            ' compares references, so only that exact array matches.
            Dim paskutinisBankas = bankai.Last

            Dim kelintaEilute As Int32 = 1
            For Each bankoEilute In bankai
                ' Indexes 1 to 4 hold the name, account, code and corresponding code.
                bankoPavadinimas = bankoEilute(1)
                bankoSaskaita = bankoEilute(2)
                bankoKodas = bankoEilute(3)
                bankoKoresponduojantisKodas = bankoEilute(4)

                If Not bankoPavadinimas.Length = 0 Then
                    ' Banks are numbered "1.", "2." and so on only when there is more than one
                    ' row; the counter advances even for a row whose name is empty.
                    If bankai.Count > 1 Then
                        paragraph.AddFormattedText(kelintaEilute.ToString & ".", TextFormat.Bold)
                        paragraph.AddLineBreak()
                    End If
                    paragraph.AddFormattedText(My.Resources.PDFResources.bankas, TextFormat.Bold)
                    paragraph.AddTab()
                    paragraph.AddText(bankoPavadinimas)
                    paragraph.AddLineBreak()
                End If

                If My.Settings.nespausdintiBankoKodo = False Then
                    If Not bankoKodas.Length = 0 Then
                        paragraph.AddFormattedText(My.Resources.PDFResources.bankoKodas, TextFormat.Bold)
                        paragraph.AddTab()
                        'pasirenkam kurią banko kodo eilutę parodyti pagal sąskaitos kalbą
                        If System.Globalization.CultureInfo.CurrentCulture.ToString = "lt-LT" Then
                            paragraph.AddText(bankoKodas)
                        Else
                            paragraph.AddText(bankoKoresponduojantisKodas)
                        End If

                        paragraph.AddLineBreak()
                    End If
                End If

                If Not bankoSaskaita.Length = 0 Then
                    paragraph.AddFormattedText(My.Resources.PDFResources.bankoSaskaita, TextFormat.Bold)
                    paragraph.AddTab()
                    paragraph.AddText(bankoSaskaita)
                    paragraph.AddLineBreak()
                End If
                If Not bankoEilute.Equals(paskutinisBankas) Then
                    paragraph.AddLineBreak()
                End If
                kelintaEilute += 1
            Next

        End If

        ' A fixed footer line goes on every page when EinamaImone.ProgramRegistruota is False.
        If Not EinamaImone.ProgramRegistruota Then
            paragraph = section.Footers.Primary.AddParagraph()
            paragraph.AddText("Sąskaita išrašyta naudojant Inviare programą - https://saskaitos.example")
        End If

        document.UseCmykColor = True
        ' True is the renderer's Unicode flag. Rendering happens before the series and number are
        ' checked, so it runs even when nothing is saved.
        Dim renderer = New PdfDocumentRenderer(True)
        renderer.Document = document

        renderer.RenderDocument()

        ' An empty series or number gives a message and no file, and the method still returns
        ' True.
        If fakturosNumeris = "" Or fakturosSerija = "" Then
            MessageBox.Show("Nurodykite faktūros numerį ir seriją!")
        Else
            ' The file name is the cleaned series followed by the cleaned number, e.g. AB and 0042
            ' give AB0042.pdf when cleaning leaves them unchanged. If cleaning empties either one,
            ' the method returns False with the thread still in FKalba.
            Dim saugotinosSerija As String = Helper.CleanInput(fakturosSerija)
            Dim saugotinasNumeris As String = Helper.CleanInput(fakturosNumeris)

            If saugotinosSerija = "" Or saugotinasNumeris = "" Then
                MessageBox.Show("Klaida apdorojant PDF failo pavadinimą. Praneškite programos autoriui.", "Klaida", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim pdfFailoPavadinimas As String = saugotinosSerija & saugotinasNumeris & ".pdf"
            Dim pilnasKelias = System.IO.Path.Combine(My.Settings.FakturuSaugojimoKelias, pdfFailoPavadinimas)
            ' Only an IOException is caught here, and it is reported as the file being open in a
            ' viewer; other exceptions leave the method. Opening is tried even after a failed
            ' save, so an older file at the same path may be shown.
            Try
                renderer.PdfDocument.Save(pilnasKelias)
            Catch ex As System.IO.IOException
                MessageBox.Show("Failas " & pilnasKelias & " jau atidarytas PDF peržiūros programoje. Uždarykite jį ir bandykite vėl.")
            End Try
            Try
                System.Diagnostics.Process.Start(pilnasKelias)
            Catch ex As Exception
                MessageBox.Show("Klaida atidarant PDF failą.")
            End Try
        End If

        ' The thread ends in lt-LT, not in whatever culture it had on entry.
        Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")
        Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture("lt-LT")


        Return True
    End Function

    ''' <summary>
    ''' Deletes the invoice row with this id and issues no delete for its detail rows, unlike
    ''' trintiPagalSerijaIrNumeri. Returns False only when an exception is thrown, so an id that
    ''' matches nothing still gives True.
    ''' </summary>
    Friend Function trintiPagalID(pasirinktosEilutesID As String) As Boolean
        Dim visiIstrinta As Boolean = True

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Dim SQL As String = "DELETE FROM " & EinamaImone.fakturuLentele & " WHERE id = @id"
                Using cmd As New SQLiteCommand(SQL, con)
                    cmd.Parameters.AddWithValue("@id", pasirinktosEilutesID)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                visiIstrinta = False
            Finally
            End Try
        End Using

        Return visiIstrinta

    End Function
    ''' <summary>
    ''' Detail rows, found by the invoice's id, are deleted first, then the invoice, each on its own
    ''' connection and without a transaction, so one delete can succeed while the other fails. True
    ''' only when neither threw.
    ''' </summary>
    Friend Function trintiPagalSerijaIrNumeri(pasirinktosFakturosSerija As String, pasirinktosFakturosNumeris As String) As Boolean
        Dim sekmingaiIstrinta As Boolean = True
        Dim detalizacijaIstrinta As Boolean = True

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                ' The subquery matches every invoice with this series and number, so the detail
                ' rows of all of them go.
                Dim SQL As String = "DELETE FROM " & EinamaImone.fakturuDetalizacijuLentele & " WHERE fakturosid IN (SELECT id FROM " & EinamaImone.fakturuLentele & " WHERE serija = @serija AND numeris = @numeris)"
                Using cmd As New SQLiteCommand(SQL, con)
                    cmd.Parameters.AddWithValue("@serija", pasirinktosFakturosSerija)
                    cmd.Parameters.AddWithValue("@numeris", pasirinktosFakturosNumeris)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                detalizacijaIstrinta = False
            Finally
            End Try
        End Using

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Dim SQL As String = "DELETE FROM " & EinamaImone.fakturuLentele & " WHERE serija = @serija AND numeris = @numeris"
                Using cmd As New SQLiteCommand(SQL, con)
                    cmd.Parameters.AddWithValue("@serija", pasirinktosFakturosSerija)
                    cmd.Parameters.AddWithValue("@numeris", pasirinktosFakturosNumeris)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                sekmingaiIstrinta = False
            Finally
            End Try
        End Using


        ' And on Booleans evaluates both flags; either failure gives False.
        Return sekmingaiIstrinta And detalizacijaIstrinta
    End Function
    ''' <summary>
    ''' Fills row with the invoice discount, then appends a row for the after-discount amount. When
    ''' arPvmMoketojas is True it also appends VAT and gross rows, plus an amount-to-pay row
    ''' repeating the after-discount text when arAtvirkstinisPvm = 1. Positions are fixed: label
    ''' merged over cells 0–3, amount in cell 4, and row ends on the last row added. Returns the
    ''' gross when VAT rows were added, otherwise the after-discount amount. Example: 200.00 with
    ''' 1250 as a percentage loses 25.00, leaving 175.00; VAT at 21 % is 36.75 and the gross 211.75.
    ''' </summary>
    Private Function pridetiFakturosNuolaiduEilutes(ByRef row As Row, ByRef table As Table, visoSuma As Decimal, Optional arPvmMoketojas As Boolean = True) As Decimal
        row.Cells(0).MergeRight = 3
        row.Cells(0).Format.Font.Bold = True
        row.Cells(0).Format.Alignment = ParagraphAlignment.Right
        row.Cells(0).Borders.Visible = False
        If arProcentineFakturNuolaida = 1 Then
            row.Cells(0).AddParagraph(My.Resources.PDFResources.nuolaidaProcentine)
        Else
            row.Cells(0).AddParagraph(My.Resources.PDFResources.nuolaida)
        End If
        row.Cells(4).Format.Alignment = ParagraphAlignment.Right
        ' fakturosNuolaida / 100 is a Double, e.g. 1250 gives 12.5. It is turned into text and
        ' parsed back in the same current culture, which yields the Decimal 12.5.
        Dim nuolaidaSuma As Decimal = Decimal.Parse(fakturosNuolaida / 100)
        Dim nuolaida As String = String.Empty
        ' Both branches print the number after a literal minus; only the suffix, currency or %,
        ' differs.
        If arProcentineFakturNuolaida = 0 Then
            nuolaida = Format(nuolaidaSuma, "-0.00")
            nuolaida = nuolaida & " " & valiuta
        Else
            nuolaida = Format(nuolaidaSuma, "-0.00")
            nuolaida = nuolaida & " %"
        End If
        row.Cells(4).AddParagraph(nuolaida)

        row = table.AddRow
        row.Cells(0).MergeRight = 3
        row.Cells(0).Format.Font.Bold = True
        row.Cells(0).Format.Alignment = ParagraphAlignment.Right
        row.Cells(0).Borders.Visible = False
        row.Cells(0).AddParagraph(My.Resources.PDFResources.sumaSuNuolaida)
        Dim sumaSuNuolaida As Decimal
        Dim sumaSuNuolaidaText As String = String.Empty
        ' An amount is subtracted as it is. A percentage subtracts that share of visoSuma rounded
        ' to cents, so 200.00 at 12.5 leaves 175.00.
        If arProcentineFakturNuolaida = 0 Then
            sumaSuNuolaida = visoSuma - nuolaidaSuma
        Else
            sumaSuNuolaida = visoSuma - Math.Round(visoSuma * nuolaidaSuma / 100.0, 2, MidpointRounding.AwayFromZero)
        End If
        ' Rounded to cents before VAT, as it is stored.
        sumaSuNuolaida = Math.Round(sumaSuNuolaida, 2, MidpointRounding.AwayFromZero)
        sumaSuNuolaidaText = Format(sumaSuNuolaida, "0.00")
        sumaSuNuolaidaText = sumaSuNuolaidaText & " " & valiuta
        row.Cells(4).Format.Alignment = ParagraphAlignment.Right
        row.Cells(4).AddParagraph(sumaSuNuolaidaText)

        If arPvmMoketojas Then
            row = table.AddRow
            row.Cells(0).MergeRight = 3
            row.Cells(0).Format.Font.Bold = True
            row.Cells(0).Format.Alignment = ParagraphAlignment.Right
            row.Cells(0).Borders.Visible = False
            row.Cells(0).AddParagraph(My.Resources.PDFResources.pvm & " " & pvmProcentas.ToString & " %")
            ' VAT is figured on the cent-rounded after-discount amount and rounded to cents away
            ' from zero.
            Dim bendraPVM As Decimal = Math.Round(sumaSuNuolaida * pvmProcentas / 100.0, 2, MidpointRounding.AwayFromZero)
            Dim visasPVM As String
            If arKreditine Then visasPVM = Format(bendraPVM, "-0.00") Else visasPVM = Format(bendraPVM, "0.00")
            visasPVM = visasPVM & " " & valiuta
            row.Cells(4).Format.Alignment = ParagraphAlignment.Right
            row.Cells(4).AddParagraph(visasPVM)

            Dim sumaSuPVM As Decimal = 0

            row = table.AddRow
            row.Cells(0).MergeRight = 3
            row.Cells(0).Format.Font.Bold = True
            row.Cells(0).Format.Alignment = ParagraphAlignment.Right
            row.Cells(0).Borders.Visible = False
            row.Cells(0).AddParagraph(My.Resources.PDFResources.sumaSuPVM)
            sumaSuPVM = sumaSuNuolaida + bendraPVM
            Dim suPVMSuma As String
            If arKreditine Then suPVMSuma = Format(sumaSuPVM, "-0.00") Else suPVMSuma = Format(sumaSuPVM, "0.00")
            suPVMSuma = suPVMSuma & " " & valiuta
            row.Cells(4).Format.Alignment = ParagraphAlignment.Right
            row.Cells(4).AddParagraph(suPVMSuma)

            If arAtvirkstinisPvm = 1 Then
                row = table.AddRow
                row.Cells(0).MergeRight = 3
                row.Cells(0).Format.Font.Bold = True
                row.Cells(0).Format.Alignment = ParagraphAlignment.Right
                row.Cells(0).Borders.Visible = False
                row.Cells(0).AddParagraph(My.Resources.PDFResources.sumaApmokėjimui)
                row.Cells(4).Format.Alignment = ParagraphAlignment.Right
                row.Cells(4).AddParagraph(sumaSuNuolaidaText)
            End If
            Return sumaSuPVM
        Else
            Return sumaSuNuolaida
        End If
    End Function

    ''' <summary>
    ''' Copies the invoice's current recipient into the invoice row's g* columns and sets archyvuota
    ''' to 1. Slot 3 of the invoice row is used as the recipient id, and slots 1–10 from
    ''' Gavejas.gautiGavejaPagalID fill the ten columns. Returns False when the update throws. If
    ''' the invoice id matches no row, slot 3 is Nothing and ToString throws before the Try is
    ''' reached.
    ''' </summary>
    Friend Function archyvuoti(pasirinktosEilutesFakturosID As String)
        'archyvuoja gavėją pagal pasirinktą ID
        Dim id As String = gautiFakturaPagalID(pasirinktosEilutesFakturosID)(3).ToString
        Dim gav As New Gavejas()
        Dim grazinamasGavejas() As Object = gav.gautiGavejaPagalID(id)

        Using con As New SQLiteConnection(My.Settings.connectionString)
            Try
                con.Open()
                Dim SQL As String = "UPDATE " & EinamaImone.fakturuLentele & " SET gpavadinimas = @gpavadinimas, 
                gkodas = @gkodas, gpvmkodas = @gpvmkodas, gadresas = @gadresas, gtelefonas = @gtelefonas, gelpastas = @gelpastas, 
                garfizinisasmuo = @garfizinisasmuo, gpasirasantysis = @gpasirasantysis, gpareigos = @gpareigos, gkaipvadinti = @gkaipvadinti, archyvuota = @archyvuota 
                WHERE id = @id"
                Using cmd As New SQLiteCommand(SQL, con)
                    With cmd
                        .Parameters.AddWithValue("@gpavadinimas", grazinamasGavejas(1).ToString)
                        .Parameters.AddWithValue("@gkodas", grazinamasGavejas(2).ToString)
                        .Parameters.AddWithValue("@gpvmkodas", grazinamasGavejas(3).ToString)
                        .Parameters.AddWithValue("@gadresas", grazinamasGavejas(4).ToString)
                        .Parameters.AddWithValue("@gtelefonas", grazinamasGavejas(5).ToString)
                        .Parameters.AddWithValue("@gelpastas", grazinamasGavejas(6).ToString)
                        ' Parsed inside the Try, so non-numeric text in slot 7 makes the method
                        ' return False.
                        .Parameters.AddWithValue("@garfizinisasmuo", Int32.Parse(grazinamasGavejas(7).ToString))
                        .Parameters.AddWithValue("@gpasirasantysis", grazinamasGavejas(8).ToString)
                        .Parameters.AddWithValue("@gpareigos", grazinamasGavejas(9).ToString)
                        .Parameters.AddWithValue("@gkaipvadinti", grazinamasGavejas(10).ToString)
                        .Parameters.AddWithValue("@archyvuota", 1)
                        .Parameters.AddWithValue("@id", pasirinktosEilutesFakturosID)
                        .ExecuteNonQuery()
                    End With
                End Using
            Catch ex As Exception
                Return False
            Finally
            End Try
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Saves changes to the existing invoice fakturosID. It recomputes the totals from the grid,
    ''' then in one transaction updates the invoice row, deletes all its detail rows and inserts the
    ''' current grid rows numbered from 1. Returns True only when the transaction commits. Unlike
    ''' irasytiIDB it never touches the recipients table and writes gID as it is, 0 included.
    ''' </summary>
    Friend Function atnaujinti() As Boolean
        Dim visiApdorota As Boolean = True

        'Perskaičiujamos sumos iš eilučių, nes šios eilutės pačiame cikle nėra kaupiamos
        'Priežastis tokia, kad kol eilutės įvedamos sornį eilutė dar nėra laikoma nauja
        '2021-05-26 Logika sutapatinta su Langas atnaujinti
        Dim eilutesKaina As Decimal
        Dim eilutesKiekis As Decimal
        Dim eilutesNuolaida As Decimal = 0
        Dim sumaSuNuolaida As Decimal = 0
        For Each eilute As DataGridViewRow In rows
            If Not eilute.IsNewRow Then
                ' stringToIntegerForDB gives the cell as an integer scaled by
                ' 10^fakturosTikslumas, and the division turns it back into the real value. For
                ' example, a scaled 12345 with tikslumas 3 becomes 12.345. An empty cell counts
                ' as 0, as in the insert loop below.
                eilutesKaina = Helper.stringToIntegerForDB(If(eilute.Cells("colKaina").Value, "").ToString, fakturosTikslumas) / (10 ^ fakturosTikslumas)
                eilutesKiekis = Helper.stringToIntegerForDB(If(eilute.Cells("colKiekis").Value, "").ToString, fakturosTikslumas) / (10 ^ fakturosTikslumas)
                If eilute.Cells.Count = 7 Then
                    eilutesNuolaida = Helper.stringToIntegerForDB(If(eilute.Cells("colNuolaida").Value, "").ToString, fakturosTikslumas) / (10 ^ fakturosTikslumas)
                    ' The integer flag is used as a condition, so any nonzero value means a
                    ' percentage. A percentage row adds the rounded price × quantity times (100 −
                    ' discount) / 100, rounded again, both to fakturosTikslumas places: 10.00 × 3
                    ' at 15 gives 25.50. An amount row adds the rounded price × quantity minus the
                    ' discount: 30.00 − 2.50 = 27.50.
                    If arProcentineDetalNuolaida Then
                        'skaičiuoja pagal nauja logiką
                        sumaSuNuolaida = sumaSuNuolaida + Math.Round(Math.Round(eilutesKaina * eilutesKiekis, fakturosTikslumas, MidpointRounding.AwayFromZero) * (100 - eilutesNuolaida) / 100, fakturosTikslumas, MidpointRounding.AwayFromZero)
                    Else
                        'skaičiuoja tada, kai nuolaidos visgi perduotos taip kaip buvo keista
                        sumaSuNuolaida = sumaSuNuolaida + Math.Round((eilutesKaina * eilutesKiekis), fakturosTikslumas, MidpointRounding.AwayFromZero) - eilutesNuolaida
                    End If

                Else
                    sumaSuNuolaida = sumaSuNuolaida + Math.Round((eilutesKaina * eilutesKiekis), fakturosTikslumas, MidpointRounding.AwayFromZero)
                End If
            End If
        Next

        ' The invoice discount is in hundredths. As a percentage, 1250 means 12.50 %, hence the
        ' division by 10000, so 200.00 loses 25.00; as an amount, the same 1250 takes off 12.50.
        If Not arNuolaidaFakturai = 0 Then
            If arProcentineFakturNuolaida Then
                'pritaikyta tada, kai nuolaidos buvo perduotos taip kaip buvo keista programoje
                sumaSuNuolaida = sumaSuNuolaida - Math.Round(sumaSuNuolaida * fakturosNuolaida / 10000, 2, MidpointRounding.AwayFromZero)
            Else
                sumaSuNuolaida = sumaSuNuolaida - (fakturosNuolaida / 100)
            End If
        End If

        ' The money totals are rounded to cents here, whatever fakturosTikslumas is, before VAT is
        ' worked out.
        sumaSuNuolaida = Math.Round(sumaSuNuolaida, 2, MidpointRounding.AwayFromZero)

        Dim sumaPVM As Decimal = 0
        Dim bendraSumaSuPvm As Decimal = 0
        ' VAT follows the company's EinamaImone.arPvmMoketojas, not arPvmSf. A non-payer stores 0
        ' for both VAT and gross, not the net as gross.
        If EinamaImone.arPvmMoketojas Then

            sumaPVM = Math.Round(sumaSuNuolaida * pvmProcentas / 100.0, 2, MidpointRounding.AwayFromZero)
            bendraSumaSuPvm = sumaSuNuolaida + sumaPVM

        Else
            sumaPVM = 0
            bendraSumaSuPvm = 0
        End If

        ' 10 ^ fakturosTikslumas is a Double, so the product is a Double, which CInt rounds half
        ' to even: 175.00 at precision 2 becomes 17500. CInt throws OverflowException past the
        ' Int32 range, e.g. above 214748.3647 at precision 4, and this happens before the
        ' transaction starts.
        Me.sumaBePVM = CInt(sumaSuNuolaida * 10 ^ fakturosTikslumas)
        Me.pvmSuma = CInt(sumaPVM * 10 ^ fakturosTikslumas)
        Me.sumaSuPVM = CInt(bendraSumaSuPvm * 10 ^ fakturosTikslumas)

        Using con As New SQLiteConnection(My.Settings.connectionString)

            ' Opening the connection and BeginTransaction sit outside the Try, so their failures
            ' reach the caller instead of returning False.
            con.Open()

            Using transaction = con.BeginTransaction()

                Try
                    '1 įrašomi duomenys apie sąskaitą
                    Dim SQL As String = ("UPDATE " & EinamaImone.fakturuLentele & " SET serija = @serija, numeris = @numeris, pirkejas = @pirkejas, saskaitosdata = @saskaitosdata,
                                    apmokejimodata = @apmokejimodata, arapmoketa = @arapmoketa, pastaba = @pastaba, sumabepvm = @sumabepvm,
                                    pvm = @pvm, sumasupvm = @sumasupvm, arkreditine = @arkreditine, valiuta = @valiuta, arpvmsf = @arpvmsf,
                                    nuolaidafakturai = @nuolaidafakturai, arnuolaidaprocentine = @arnuolaidaprocentine,
                                    tikslumas = @tikslumas, arisankstine = @arisankstine, pvmid = @pvmid WHERE id = @id")
                    Using cmd As New SQLiteCommand(SQL, con, transaction)
                        With cmd
                            .Parameters.AddWithValue("@serija", fakturosSerija)
                            .Parameters.AddWithValue("@numeris", fakturosNumeris)
                            .Parameters.AddWithValue("@pirkejas", gID)
                            .Parameters.AddWithValue("@saskaitosdata", fakturosDataString)
                            .Parameters.AddWithValue("@apmokejimodata", apmokejimoDataString)
                            .Parameters.AddWithValue("@arapmoketa", arApmoketa)
                            .Parameters.AddWithValue("@pastaba", pastabos)
                            .Parameters.AddWithValue("@sumabepvm", sumaBePVM)
                            .Parameters.AddWithValue("@pvm", pvmSuma)
                            .Parameters.AddWithValue("@sumasupvm", sumaSuPVM)
                            .Parameters.AddWithValue("@arkreditine", arKreditine)
                            .Parameters.AddWithValue("@valiuta", valiuta)
                            .Parameters.AddWithValue("@arpvmsf", arPvmSf)
                            .Parameters.AddWithValue("@nuolaidafakturai", fakturosNuolaida)
                            .Parameters.AddWithValue("@arnuolaidaprocentine", arProcentineFakturNuolaida)
                            .Parameters.AddWithValue("@tikslumas", fakturosTikslumas)
                            .Parameters.AddWithValue("@arisankstine", arIsankstine)
                            .Parameters.AddWithValue("@id", fakturosID)
                            ' A pvmID of 0 is stored as NULL.
                            If pvmID = 0 Then
                                .Parameters.AddWithValue("@pvmid", DBNull.Value)
                            Else
                                .Parameters.AddWithValue("@pvmid", pvmID)
                            End If
                            .ExecuteNonQuery()
                        End With
                    End Using

                    '2 Trinamos faktūros detalizacijos eilutės
                    SQL = "DELETE FROM " & EinamaImone.fakturuDetalizacijuLentele & " WHERE fakturosid = @fakturosid"
                    Using cmd As New SQLiteCommand(SQL, con, transaction)
                        cmd.Parameters.AddWithValue("@fakturosid", fakturosID)
                        cmd.ExecuteNonQuery()
                    End Using

                    Dim eilutesPavadinimas As String = String.Empty
                    Dim eilutesMatavimoVienetas As String = String.Empty

                    '3 Detalizacijos eilutė
                    SQL = ("INSERT INTO " & EinamaImone.fakturuDetalizacijuLentele & " (fakturosid, eilutesnumeris, pavadinimas,
                                    matavimovnt, kaina, nuolaidaeilutei, kiekis, arnuolaidaprocentine, tikslumas)
                                    VALUES (@fakturosid, @eilutesnumeris, @pavadinimas, @matavimovnt, 
                                    @kaina, @nuolaidaeilutei, @kiekis, @arnuolaidaprocentine, @tikslumas)")
                    ' One command is reused; its parameters are cleared and bound again for each
                    ' grid row.
                    Using cmd As New SQLiteCommand(SQL, con, transaction)
                        Dim numeris As Int32 = 1
                        Dim kaina As Integer
                        Dim kiekis As Integer
                        Dim nuolaidaEilutei As Integer
                        For Each eilute As DataGridViewRow In rows
                            If Not eilute.IsNewRow Then

                                If eilute.Cells("colPavadinimas").Value Is Nothing Then
                                    eilutesPavadinimas = ""
                                Else
                                    eilutesPavadinimas = eilute.Cells("colPavadinimas").Value.ToString
                                End If

                                If eilute.Cells("colMatVnt").Value Is Nothing Then
                                    eilutesMatavimoVienetas = ""
                                Else
                                    eilutesMatavimoVienetas = eilute.Cells("colMatVnt").Value.ToString
                                End If

                                If eilute.Cells("colKaina").Value Is Nothing Then
                                    kaina = 0
                                Else
                                    ' Price, quantity and discount are stored as integers scaled
                                    ' by 10^fakturosTikslumas; a Nothing cell becomes 0.
                                    kaina = Helper.stringToIntegerForDB(eilute.Cells("colKaina").Value.ToString, fakturosTikslumas)
                                End If

                                If eilute.Cells("colKiekis").Value Is Nothing Then
                                    kiekis = 0
                                Else
                                    kiekis = Helper.stringToIntegerForDB(eilute.Cells("colKiekis").Value.ToString, fakturosTikslumas)
                                End If
                                ' Rows without discount columns store 0, and every row stores the
                                ' invoice-wide arProcentineDetalNuolaida as its percentage flag.
                                If eilute.Cells.Count = 7 Then
                                    If eilute.Cells("colNuolaida").Value Is Nothing Then
                                        nuolaidaEilutei = 0
                                    Else
                                        nuolaidaEilutei = Helper.stringToIntegerForDB(eilute.Cells("colNuolaida").Value.ToString, fakturosTikslumas)
                                    End If
                                Else
                                    nuolaidaEilutei = 0
                                End If

                                With cmd
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("@fakturosid", fakturosID)
                                    .Parameters.AddWithValue("@eilutesnumeris", numeris)
                                    .Parameters.AddWithValue("@pavadinimas", eilutesPavadinimas)
                                    .Parameters.AddWithValue("@matavimovnt", eilutesMatavimoVienetas)
                                    .Parameters.AddWithValue("@kaina", kaina)
                                    .Parameters.AddWithValue("@nuolaidaeilutei", nuolaidaEilutei)
                                    .Parameters.AddWithValue("@kiekis", kiekis)
                                    .Parameters.AddWithValue("@arnuolaidaprocentine", arProcentineDetalNuolaida)
                                    .Parameters.AddWithValue("@tikslumas", fakturosTikslumas)


                                    .ExecuteNonQuery()
                                End With
                                numeris = numeris + 1
                            End If
                        Next

                    End Using

                Catch ex As Exception
                    ' Any exception rolls the whole transaction back. The type is compared by
                    ' name, so only an exact SQLiteException is inspected, and other errors show
                    ' no message.
                    transaction.Rollback()
                    If ex.GetType.Name = "SQLiteException" Then
                        Dim sqlKlaida As SQLiteException = DirectCast(ex, SQLiteException)
                        ' The message treats a constraint violation as a duplicate series and
                        ' number.
                        If sqlKlaida.ErrorCode = SQLiteErrorCode.Constraint Then MessageBox.Show("Faktūra su tokia serija ir numeriu jau yra!")
                    End If
                    visiApdorota = False
                Finally
                End Try
                ' Commits only when no step threw; after a rollback visiApdorota is False and the
                ' commit is skipped.
                If visiApdorota Then transaction.Commit()

            End Using 'transactions

        End Using

        Return visiApdorota


    End Function

    ''' <summary>
    ''' Saves a new invoice: it recomputes the totals as atnaujinti does, then in one transaction
    ''' may insert the recipient, inserts the invoice, and inserts the grid rows as numbered detail
    ''' lines. gID and fakturosID are overwritten with ids returned by RETURNING before the commit,
    ''' so after a rollback they hold ids that were never committed. Returns True only when the
    ''' transaction commits.
    ''' </summary>
    Friend Function irasytiIDB() As Boolean
        'surašo visą informaciją į duombazę
        Dim visiApdorota As Boolean = True


        'Perskaičiujamos sumos iš eilučių, nes šios eilutės pačiame cikle nėra kaupiamos
        'Priežastis tokia, kad kol eilutės įvedamos sornį eilutė dar nėra laikoma nauja
        '2021-05-26 Logika sutapatinta su Langas atnaujinti
        Dim eilutesKaina As Decimal
        Dim eilutesKiekis As Decimal
        Dim eilutesNuolaida As Decimal = 0
        Dim sumaSuNuolaida As Decimal = 0
        For Each eilute As DataGridViewRow In rows
            If Not eilute.IsNewRow Then
                eilutesKaina = Helper.stringToIntegerForDB(If(eilute.Cells("colKaina").Value, "").ToString, fakturosTikslumas) / (10 ^ fakturosTikslumas)
                eilutesKiekis = Helper.stringToIntegerForDB(If(eilute.Cells("colKiekis").Value, "").ToString, fakturosTikslumas) / (10 ^ fakturosTikslumas)
                If eilute.Cells.Count = 7 Then
                    eilutesNuolaida = Helper.stringToIntegerForDB(If(eilute.Cells("colNuolaida").Value, "").ToString, fakturosTikslumas) / (10 ^ fakturosTikslumas)
                    ' Same row formulas as in atnaujinti, so both save methods store the same
                    ' totals for the same grid.
                    If arProcentineDetalNuolaida Then
                        'skaičiuoja pagal nauja logiką
                        sumaSuNuolaida = sumaSuNuolaida + Math.Round(Math.Round(eilutesKaina * eilutesKiekis, fakturosTikslumas, MidpointRounding.AwayFromZero) * (100 - eilutesNuolaida) / 100, fakturosTikslumas, MidpointRounding.AwayFromZero)
                    Else
                        'skaičiuoja tada, kai nuolaidos visgi perduotos taip kaip buvo keista
                        sumaSuNuolaida = sumaSuNuolaida + Math.Round((eilutesKaina * eilutesKiekis), fakturosTikslumas, MidpointRounding.AwayFromZero) - eilutesNuolaida
                    End If
                Else
                    sumaSuNuolaida = sumaSuNuolaida + Math.Round((eilutesKaina * eilutesKiekis), fakturosTikslumas, MidpointRounding.AwayFromZero)
                End If
            End If
        Next

        If Not arNuolaidaFakturai = 0 Then
            ' Here too fakturosNuolaida is in hundredths of a percent, so 1000 takes 10.00 % and
            ' 80.00 becomes 72.00.
            If arProcentineFakturNuolaida Then
                'pritaikyta tada, kai nuolaidos buvo perduotos taip kaip buvo keista programoje
                sumaSuNuolaida = sumaSuNuolaida - Math.Round(sumaSuNuolaida * fakturosNuolaida / 10000, 2, MidpointRounding.AwayFromZero)
            Else
                ' Fixed invoice discount, with fakturosNuolaida in hundredths at any precision. For
                ' example, 1250 subtracts 12.50.
                sumaSuNuolaida = sumaSuNuolaida - (fakturosNuolaida / 100)
            End If
        End If

        sumaSuNuolaida = Math.Round(sumaSuNuolaida, 2, MidpointRounding.AwayFromZero)

        Dim sumaPVM As Decimal = 0
        Dim bendraSumaSuPvm As Decimal = 0
        ' As in atnaujinti, VAT depends on EinamaImone.arPvmMoketojas.
        If EinamaImone.arPvmMoketojas Then

            sumaPVM = Math.Round(sumaSuNuolaida * pvmProcentas / 100.0, 2, MidpointRounding.AwayFromZero)
            bendraSumaSuPvm = sumaSuNuolaida + sumaPVM

        Else
            sumaPVM = 0
            bendraSumaSuPvm = 0
        End If

        ' Same scaling and overflow limit as in atnaujinti, again before the transaction starts.
        Me.sumaBePVM = CInt(sumaSuNuolaida * 10 ^ fakturosTikslumas)
        Me.pvmSuma = CInt(sumaPVM * 10 ^ fakturosTikslumas)
        Me.sumaSuPVM = CInt(bendraSumaSuPvm * 10 ^ fakturosTikslumas)

        Using con As New SQLiteConnection(My.Settings.connectionString)

            con.Open()

            Using transaction = con.BeginTransaction()

                Try
                    '1 įrašomi duomenys apie gavėją
                    Dim SQL As String = ("INSERT INTO " & EinamaImone.gavejuLentele & " (pavadinimas, kodas, pvmkodas, adresas, 
                                    telefonas, elpastas, arfizinisasmuo, pasirasantysis, pareigos, kaipvadinti)
                                    VALUES (@pavadinimas, @kodas, @pvmkodas, @adresas, @telefonas, @elpastas,
                                    @arfizinisasmuo, @pasirasantysis, @pareigos, @kaipvadinti) returning id")

                    Using cmd As New SQLiteCommand(SQL, con, transaction)
                        ' With irasytiGaveja, the recipient becomes a row of its own, labelled
                        ' "Pirkėjas", and ExecuteScalar returns its new id through RETURNING,
                        ' which replaces gID. Otherwise this command is built and never run.
                        If irasytiGaveja Then
                            cmd.CommandText = SQL
                            With cmd
                                .Parameters.AddWithValue("@pavadinimas", gPavadinimas)
                                .Parameters.AddWithValue("@kodas", gKodas)
                                .Parameters.AddWithValue("@pvmkodas", gPVMkodas)
                                .Parameters.AddWithValue("@adresas", gAdresas)
                                .Parameters.AddWithValue("@telefonas", gTelefonas)
                                .Parameters.AddWithValue("@elpastas", gElPastas)
                                .Parameters.AddWithValue("@arfizinisasmuo", arFizinisGavejas)
                                .Parameters.AddWithValue("@pasirasantysis", gSaskaitosGavejas)
                                .Parameters.AddWithValue("@pareigos", gSaskaitosGavejoPareigos)
                                .Parameters.AddWithValue("@kaipvadinti", "Pirkėjas")
                                gID = .ExecuteScalar()
                            End With
                        End If
                    End Using

                    '2 įrašomi duomenys apie sąskaitą
                    SQL = ("INSERT INTO " & EinamaImone.fakturuLentele & " (serija, numeris, pirkejas, saskaitosdata, apmokejimodata, 
                                    arapmoketa, pastaba, sumabepvm, pvm, sumasupvm, arkreditine, valiuta, arpvmsf, nuolaidafakturai, 
                                    arnuolaidaprocentine, tikslumas, arisankstine, gpavadinimas, gkodas, gpvmkodas, gadresas, gtelefonas, 
                                    gelpastas, garfizinisasmuo, gpasirasantysis, gpareigos, pvmid) 
                                    VALUES (@serija, @numeris, @pirkejas, @saskaitosdata, @apmokejimodata, @arapmoketa, @pastaba, @sumabepvm, 
                                    @pvm, @sumasupvm, @arkreditine, @valiuta, @arpvmsf, @nuolaidafakturai, @arnuolaidaprocentine, 
                                    @tikslumas, @arisankstine, @gpavadinimas, @gkodas, @gpvmkodas, @gadresas, @gtelefonas, 
                                    @gelpastas, @garfizinisasmuo, @gpasirasantysis, @gpareigos, @pvmid) returning id")
                    Using cmd As New SQLiteCommand(SQL, con, transaction)
                        cmd.Parameters.AddWithValue("@serija", fakturosSerija)
                        cmd.Parameters.AddWithValue("@numeris", fakturosNumeris)
                        ' A gID of 0 leaves the invoice without a linked recipient: pirkejas is
                        ' NULL.
                        If gID = 0 Then
                            cmd.Parameters.AddWithValue("@pirkejas", DBNull.Value)
                        Else
                            cmd.Parameters.AddWithValue("@pirkejas", gID)
                        End If

                        cmd.Parameters.AddWithValue("@saskaitosdata", fakturosDataString)
                        cmd.Parameters.AddWithValue("@apmokejimodata", apmokejimoDataString)
                        cmd.Parameters.AddWithValue("@arapmoketa", arApmoketa)
                        cmd.Parameters.AddWithValue("@pastaba", pastabos)
                        cmd.Parameters.AddWithValue("@sumabepvm", sumaBePVM)
                        cmd.Parameters.AddWithValue("@pvm", pvmSuma)
                        cmd.Parameters.AddWithValue("@sumasupvm", sumaSuPVM)
                        cmd.Parameters.AddWithValue("@arkreditine", arKreditine)
                        cmd.Parameters.AddWithValue("@valiuta", valiuta)
                        cmd.Parameters.AddWithValue("@arpvmsf", arPvmSf)
                        cmd.Parameters.AddWithValue("@nuolaidafakturai", fakturosNuolaida)
                        cmd.Parameters.AddWithValue("@arnuolaidaprocentine", arProcentineFakturNuolaida)
                        cmd.Parameters.AddWithValue("@tikslumas", fakturosTikslumas)
                        cmd.Parameters.AddWithValue("@arisankstine", arIsankstine)
                        If pvmID = 0 Then
                            cmd.Parameters.AddWithValue("@pvmid", DBNull.Value)
                        Else
                            cmd.Parameters.AddWithValue("@pvmid", pvmID)
                        End If
                        ' Without a newly inserted recipient, the details are copied into the
                        ' invoice's g* columns. With one, those columns are NULL and only pirkejas
                        ' points to the recipient.
                        If Not irasytiGaveja Then
                            cmd.Parameters.AddWithValue("@gpavadinimas", gPavadinimas)
                            cmd.Parameters.AddWithValue("@gkodas", gKodas)
                            cmd.Parameters.AddWithValue("@gpvmkodas", gPVMkodas)
                            cmd.Parameters.AddWithValue("@gadresas", gAdresas)
                            cmd.Parameters.AddWithValue("@gtelefonas", gTelefonas)
                            cmd.Parameters.AddWithValue("@gelpastas", gElPastas)
                            cmd.Parameters.AddWithValue("@garfizinisasmuo", arFizinisGavejas)
                            cmd.Parameters.AddWithValue("@gpasirasantysis", gSaskaitosGavejas)
                            cmd.Parameters.AddWithValue("@gpareigos", gSaskaitosGavejoPareigos)
                        Else
                            cmd.Parameters.AddWithValue("@gpavadinimas", DBNull.Value)
                            cmd.Parameters.AddWithValue("@gkodas", DBNull.Value)
                            cmd.Parameters.AddWithValue("@gpvmkodas", DBNull.Value)
                            cmd.Parameters.AddWithValue("@gadresas", DBNull.Value)
                            cmd.Parameters.AddWithValue("@gtelefonas", DBNull.Value)
                            cmd.Parameters.AddWithValue("@gelpastas", DBNull.Value)
                            cmd.Parameters.AddWithValue("@garfizinisasmuo", DBNull.Value)
                            cmd.Parameters.AddWithValue("@gpasirasantysis", DBNull.Value)
                            cmd.Parameters.AddWithValue("@gpareigos", DBNull.Value)
                        End If


                        ' RETURNING id makes ExecuteScalar give the new invoice id, which links
                        ' the detail rows below.
                        fakturosID = cmd.ExecuteScalar()

                    End Using

                    '3 įrašoma faktūros detalizacijos eilutė
                    Dim eilutesPavadinimas As String = String.Empty
                    Dim eilutesMatavimoVienetas As String = String.Empty

                    ' Line numbers start at 1 and advance only for real rows.
                    Dim eilutesNr As Int32 = 1

                    SQL = ("INSERT INTO " & EinamaImone.fakturuDetalizacijuLentele & " (fakturosid, eilutesnumeris, pavadinimas,
                                    matavimovnt, kaina, nuolaidaeilutei, kiekis, arnuolaidaprocentine, tikslumas)
                                    VALUES (@fakturosid, @eilutesnumeris, @pavadinimas, @matavimovnt, 
                                    @kaina, @nuolaidaeilutei, @kiekis, @arnuolaidaprocentine, @tikslumas)")
                    Using cmd As New SQLiteCommand(SQL, con, transaction)
                        Dim kaina As Integer
                        Dim kiekis As Integer
                        Dim nuolaidaEilutei As Integer
                        For Each eilute As DataGridViewRow In rows
                            If Not eilute.IsNewRow Then

                                If eilute.Cells("colPavadinimas").Value Is Nothing Then
                                    eilutesPavadinimas = ""
                                Else
                                    eilutesPavadinimas = eilute.Cells("colPavadinimas").Value.ToString
                                End If

                                If eilute.Cells("colMatVnt").Value Is Nothing Then
                                    eilutesMatavimoVienetas = ""
                                Else
                                    eilutesMatavimoVienetas = eilute.Cells("colMatVnt").Value.ToString
                                End If

                                If eilute.Cells("colKaina").Value Is Nothing Then
                                    kaina = 0
                                Else
                                    kaina = Helper.stringToIntegerForDB(eilute.Cells("colKaina").Value.ToString, fakturosTikslumas)
                                End If

                                If eilute.Cells("colKiekis").Value Is Nothing Then
                                    kiekis = 0
                                Else
                                    kiekis = Helper.stringToIntegerForDB(eilute.Cells("colKiekis").Value.ToString, fakturosTikslumas)
                                End If
                                If eilute.Cells.Count = 7 Then
                                    If eilute.Cells("colNuolaida").Value Is Nothing Then
                                        nuolaidaEilutei = 0
                                    Else
                                        nuolaidaEilutei = Helper.stringToIntegerForDB(eilute.Cells("colNuolaida").Value.ToString, fakturosTikslumas)
                                    End If
                                Else
                                    nuolaidaEilutei = 0
                                End If

                                With cmd
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("@fakturosid", fakturosID)
                                    .Parameters.AddWithValue("@eilutesnumeris", eilutesNr)
                                    .Parameters.AddWithValue("@pavadinimas", eilutesPavadinimas)
                                    .Parameters.AddWithValue("@matavimovnt", eilutesMatavimoVienetas)
                                    .Parameters.AddWithValue("@kaina", kaina)
                                    .Parameters.AddWithValue("@nuolaidaeilutei", nuolaidaEilutei)
                                    .Parameters.AddWithValue("@kiekis", kiekis)
                                    .Parameters.AddWithValue("@arnuolaidaprocentine", arProcentineDetalNuolaida)
                                    .Parameters.AddWithValue("@tikslumas", fakturosTikslumas)
                                    .ExecuteNonQuery()
                                End With
                                eilutesNr = eilutesNr + 1
                            End If
                        Next
                    End Using
                Catch ex As Exception
                    ' The rollback also undoes the recipient insert, so a failed save leaves no
                    ' new recipient row.
                    transaction.Rollback()
                    If ex.GetType.Name = "SQLiteException" Then
                        Dim sqlKlaida As SQLiteException = DirectCast(ex, SQLiteException)
                        ' The message treats a constraint violation as a duplicate series and
                        ' number.
                        If sqlKlaida.ErrorCode = SQLiteErrorCode.Constraint Then MessageBox.Show("Faktūra su tokia serija ir numeriu jau yra!")
                    End If
                    visiApdorota = False
                Finally
                End Try
                ' Commits only when no step threw.
                If visiApdorota Then transaction.Commit()

            End Using 'transactions

        End Using

        Return visiApdorota
    End Function

End Class
